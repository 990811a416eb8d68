' Builds the complete VB.NET source of a WinForms add/edit form from the field rows of the class's
' `dt` table. A single pass over the rows whose FormShow flag is set adds text to seven
' accumulators: declarations, instance creation, property settings, Controls.Add calls, event
' handlers, edit-mode loading code, and extra setup code. Each field gets a caption label, an
' editor chosen by its EditType, and a tip label, placed on a grid of `columns` slots 300 pixels
' apart. The pieces are then substituted into a template file, and the finished text is returned.
Imports System.Text
Imports System.Data.SqlClient
Imports ScintillaNet.Configuration
Imports System.Data.OleDb
Partial Public Class clsVbnet


    ''' <summary>
    ''' 创建添加表单
    ''' </summary>
    Function createForm(ByVal columns As Integer, ByVal rowHeight As Integer, ByVal labelLeft As Integer) As String
        ' The seven strings are built in parallel so that each control's declaration, creation,
        ' properties and Controls.Add line land in separate sections of the template, in the same
        ' order as the fields.
        Dim ctlDefine, ctlCreate, ctlProp, ctlAdd, ctlEvent, init, validate As String
        ctlDefine = "" '控件声明
        ctlCreate = "" '控件创建
        ctlProp = ""  '控件属性设置
        ctlAdd = "" '控件添加到容器
        ctlEvent = "" '事件处理代码
        init = "" '初始化代码
        validate = ""
        Dim j As Integer
        ' `allrowTop` is the fixed row pitch passed in as rowHeight, while `rowTop` is the running
        ' Y position of the current row; checkbox groups that wrap also use `allrowTop` as their
        ' line pitch.
        Dim allrowTop As Integer = rowHeight
        Dim rowTop As Integer = 20
        ' Every shown field uses the current `tabIndex` for its editor, whatever its type, and the
        ' counter advances once per field after the editor is built.
        Dim tabIndex As Integer = 1
        j = 0
        init += "       '初始化控件的值" & vbCrLf
        ' Every per-field loading line appended to `init` goes inside this generated `If flag =
        ' "mod"` block, which is closed after the loop, so the add form starts blank and only edit
        ' mode loads the record.
        init += "       If flag = ""mod"" Then" & vbCrLf
        ' The table name is fixed into the generated SQL now; the `id` concatenation and the `dt`
        ' used by the generated code belong to the generated form, not to this class.
        init += "          sql = ""select * from " + dt.TableName + " where id="" & id" & vbCrLf
        init += "          dt = Power.GetDataTable(sql)" & vbCrLf
        ' Rows whose FormShow is not True produce nothing at all, so they use no grid slot and no
        ' tab index.
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                Dim label_left As Integer
                Dim box_left As Integer
                Dim yanzheng_left As Integer
                ' Each column slot is 300 pixels wide: for labelLeft=10, column 0 puts the label
                ' at 10, the editor at 110 and the tip at 280, and column 1 puts them at 310, 410
                ' and 580.
                label_left = labelLeft + 300 * j
                box_left = 110 + 300 * j
                yanzheng_left = 280 + 300 * j

                ' The caption label is emitted for every shown field before the type switch, so a
                ' field with an unknown EditType or a rejected checkbox still gets its label and
                ' tip label.
                ctlDefine += "    Friend WithEvents lbl_" + dt.Rows(i)("field") + " As System.Windows.Forms.Label" & vbCrLf
                ctlCreate += "        Me.lbl_" + dt.Rows(i)("field") + " = New System.Windows.Forms.Label" & vbCrLf
                ctlProp += "        'Label" & tabIndex & vbCrLf
                ctlProp += "        '" & vbCrLf
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".AutoSize = True" & vbCrLf
                ' Labels sit at rowTop, while editors are placed at rowTop - 4 so their taller
                ' boxes line up with the label text.
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".Location = New System.Drawing.Point(" + label_left.ToString + ", " + rowTop.ToString + ")" & vbCrLf
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".Name = ""lbl_" + dt.Rows(i)("field") + """" & vbCrLf
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                ' Every caption label gets the same literal TabIndex of 2; only the editors take
                ' the running counter.
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".TabIndex = 2" & vbCrLf
                ctlProp += "        Me.lbl_" + dt.Rows(i)("field") + ".Text = """ + dt.Rows(i)("caption") + ":""" & vbCrLf
                ctlProp += "        '" & vbCrLf
                'MaskedBox ,optionBox, checkbox ,combox ,textbox ,datetimepicker ,numericupdown
                ctlAdd += "        Me.Controls.Add(Me.lbl_" + dt.Rows(i)("field") + ")" & vbCrLf


                ' An EditType that matches none of the cases below adds no editor, yet the field
                ' still takes a grid slot and a tab index.
                Select Case dt.Rows(i)("EditType").ToString
                    Case "MaskedBox"
                        ' The masked box is an ActiveX control, so it needs the BeginInit/EndInit
                        ' pair split across the creation and Controls.Add sections, as the
                        ' designer would write it.
                        ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") + " As AxMSMask.AxMaskEdBox" & vbCrLf
                        ctlCreate += "        Me." + dt.Rows(i)("Field") + " = New AxMSMask.AxMaskEdBox" & vbCrLf
                        ctlCreate += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                        ctlProp += "        '" + dt.Rows(i)("Field") & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                        ' The generated line reads the control state from a `resources` object,
                        ' under the key "<field>.OcxState", so the generated form needs that
                        ' resource entry to load.
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".OcxState = CType(resources.GetObject(""" + dt.Rows(i)("Field") + ".OcxState""), System.Windows.Forms.AxHost.State)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + tabIndex.ToString & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" & vbCrLf
                        ctlAdd += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf
                    ' A single radio button is made per field, captioned with the field's caption;
                    ' no loading line is added to `init` for it.
                    Case "optionbox"
                        ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") & " As System.Windows.Forms.RadioButton" & vbCrLf
                        ctlCreate += "        Me." + dt.Rows(i)("Field") & " = New System.Windows.Forms.RadioButton" & vbCrLf
                        ctlProp += "        '" + dt.Rows(i)("Field") & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".TabIndex = " + tabIndex.ToString & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Text =  """ + dt.Rows(i)("caption") + """" & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") & ")" & vbCrLf
                    Case "checkbox"
                        ' checkValue holds one option per line in the form "value|text". Each
                        ' valid line becomes its own checkbox, named after the field followed by
                        ' the option's line index.
                        If dt.Rows(i)("checkValue") <> "" Then
                            Dim checkStr As String = Trim(dt.Rows(i)("checkValue"))
                            ' Any line-feed left on the pieces after this split is removed further
                            ' down, before the value is used.
                            Dim arr() As String = checkStr.Split(vbCrLf)
                            Dim temp_value1 As String
                            Dim temp_value As String
                            ' The generated edit-mode code reads the stored value as a
                            ' comma-separated string and loops over its parts. Each checkbox
                            ' emitted below adds a test inside that loop, so the loop header is
                            ' written before the boxes and its `Next` after them.
                            init += "       Dim " + dt.Rows(i)("Field") + " As String = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" & vbCrLf
                            init += "       Dim " + dt.Rows(i)("Field") + "_i As Integer" & vbCrLf
                            init += "       Dim " + dt.Rows(i)("Field") + "Array() As String" & vbCrLf
                            init += "       " + dt.Rows(i)("Field") + "Array = " + dt.Rows(i)("Field") + ".Split("","")" & vbCrLf
                            init += "       For " + dt.Rows(i)("Field") + "_i = 0 To " + dt.Rows(i)("Field") + "Array.Length-1" & vbCrLf
                            Dim left As Integer
                            Dim top As Integer
                            left = box_left
                            top = rowTop
                            ' `left` and `top` hold a local cursor for this group only: the group
                            ' starts in the field's editor slot, and moving `top` does not change
                            ' `rowTop` for later fields.
                            For n As Integer = 0 To arr.Length - 1
                                ' Only entries whose "|" comes after at least one character are
                                ' used. Entries with no "|", or with "|" as their first character,
                                ' are skipped, but they still use up an index `n`, so control
                                ' numbers can have gaps.
                                If arr(n).IndexOf("|") > 0 Then '这是个有效的选项
                                    arr(n) = arr(n).Replace(vbCrLf, "")
                                    ' The text before "|" becomes the checkbox Tag, which is the
                                    ' stored value, and the text after it becomes the visible
                                    ' Text. For "1|Red", Tag is "1" and Text is "Red".
                                    Dim arr_value() As String = arr(n).Split("|")
                                    temp_value1 = arr_value(1)
                                    temp_value = arr_value(0).Replace(vbLf, "")
                                    ' The suffix is the option's position `n` in the split array,
                                    ' so the generated names stay unique within the field.
                                    ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") + "" & n & " As System.Windows.Forms.CheckBox" & vbCrLf
                                    ctlCreate += "        Me." + dt.Rows(i)("Field") & n & " = New System.Windows.Forms.CheckBox" & vbCrLf
                                    ctlProp += "        '" + dt.Rows(i)("Field") & n & vbCrLf
                                    ctlProp += "        '" & vbCrLf
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".Location = New System.Drawing.Point(" + left.ToString + ", " + top.ToString + ")" & vbCrLf
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".Name = """ + dt.Rows(i)("Field") + "" & n & """" & vbCrLf
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".TabIndex = " + tabIndex.ToString & vbCrLf
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".Text =  """ + temp_value1 + """" & vbCrLf
                                    ' The Tag is what the generated loading code compares against
                                    ' the stored comma-separated parts, so it must hold exactly
                                    ' the stored value.
                                    ctlProp += "        Me." + dt.Rows(i)("Field") & "" & n & ".Tag =  """ + temp_value + """" & vbCrLf
                                    ctlProp += "        '" & vbCrLf
                                    ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") & "" & n & ")" & vbCrLf
                                    ' A box is checked when its Tag equals any part of the stored
                                    ' value. For the stored value "1,3", the boxes tagged "1" and
                                    ' "3" get checked.
                                    init += "       If " + dt.Rows(i)("Field") & "" & n & ".Tag = " + dt.Rows(i)("Field") + "Array(" + dt.Rows(i)("Field") + "_i) Then" & vbCrLf
                                    init += "           " + dt.Rows(i)("Field") & "" & n & ".Checked = True" & vbCrLf
                                    init += "       End If" & vbCrLf
                                    ' Boxes are spaced 90 pixels apart, and the group wraps once
                                    ' the cursor passes 800. From box_left=110 the boxes sit at
                                    ' 110, 200, … 740, then 830 exceeds the limit, so the ninth
                                    ' box starts a new line at 110, one row pitch lower.
                                    left = left + 90
                                    If left > 800 Then '如果超过800就换行
                                        left = box_left
                                        top = top + allrowTop
                                    End If
                                End If
                            Next
                            ' This closes the generated loop over the stored parts, after all of
                            ' this field's per-box tests.
                            init += "       Next" & vbCrLf
                        Else
                            ' With no option list, only a warning is shown. Generation carries on,
                            ' and the field keeps its label and tip but gets no checkboxes.
                            MessageBox.Show("请设置多选框" + dt.Rows(i)("Field") + "(" + dt.Rows(i)("caption") + ")" + "的选项值!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Case "combox"
                        ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                        ctlCreate += "        Me." + dt.Rows(i)("Field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                        ctlProp += "        '" + dt.Rows(i)("Field") & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        '这个可以写绑定代码
                        If dt.Rows(i)("comboxValue").ToString().Trim() <> "" Then
                            ' The fixed item list is built from comboxValue, one item per line. CR
                            ' and LF are removed from each piece, blank pieces are skipped, and
                            ' each remaining item is quoted and followed by a comma.
                            Dim comboxValue As String = ""
                            Dim arr() As String = Trim(dt.Rows(i)("comboxValue")).Split(vbCrLf)
                            For k As Integer = 0 To arr.Length - 1
                                arr(k) = arr(k).Replace(vbLf, "")
                                arr(k) = arr(k).Replace(vbCr, "")
                                If arr(k) <> "" And arr(k) <> vbCrLf Then
                                    comboxValue += """" + arr(k) + ""","
                                End If
                            Next
                            ' This drops the trailing comma, so the lines "A" and "B" become
                            ' `"A","B"` and are emitted as `Items.AddRange(New Object()
                            ' {"A","B"})`.
                            comboxValue = comboxValue.Substring(0, comboxValue.Length - 1)
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".Items.AddRange(New Object() {" + comboxValue + "})" & vbCrLf
                        End If
                        ' A related table turns the combo into a data-bound list. Its setup call
                        ' goes into `validate` rather than `init`, so it runs whether or not the
                        ' form is in edit mode.
                        If dt.Rows(i)("comboxTable") <> "" Then
                            '具有关联数据
                            If dt.Rows(i)("comboxTableRelationField") <> "" Or dt.Rows(i)("comboxTableTitleField") <> "" Then
                                ' The arguments are passed in this order: control, table, title
                                ' field, relation field, the tj field, the order-by field, and a
                                ' placeholder caption wrapped in "--".
                                validate += "       Power.initCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTable") + """, """ + dt.Rows(i)("comboxTableTitleField") + """, """ + dt.Rows(i)("comboxTableRelationField") + """,""" + dt.Rows(i)("comboxTabletjField") + """,""" + dt.Rows(i)("comboxTableOrderbyField") + """,""--" + dt.Rows(i)("caption") + "--"")" & vbCrLf
                            Else
                                ' The setup call needs at least one of the relation field or the
                                ' title field. If both are empty, only a warning is shown and no
                                ' binding is generated.
                                MessageBox.Show("请设置组合框的关联字段和提示字段!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        End If
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".TabIndex = " + tabIndex.ToString & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                        ' DropDownList limits the user to listed items, so in edit mode the stored
                        ' value can only be shown through the selection set by the generated
                        ' setCombox call.
                        ctlProp += "        Me." + dt.Rows(i)("Field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") & ")" & vbCrLf
                        ' The edit-mode selection has three branches. With a related table it
                        ' matches on the relation field, with only a fixed list it matches the
                        ' stored value directly, and with neither it shows a warning and emits no
                        ' loading line.
                        If dt.Rows(i)("comboxTable") <> "" Then
                            If dt.Rows(i)("comboxTableRelationField") <> "" Then
                                init += "       Power.setCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTableRelationField") + """, dt.Rows(0)(""" + dt.Rows(i)("Field") + """))" & vbCrLf
                            Else
                                MessageBox.Show("请设置" + dt.Rows(i)("Field") + "的【组合框关联字段】！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        ElseIf dt.Rows(i)("comboxValue") <> "" Then
                            init += "       Power.setCombox(" + dt.Rows(i)("Field") + ", dt.Rows(0)(""" + dt.Rows(i)("Field") + """))" & vbCrLf
                        Else
                            MessageBox.Show("请设置" + dt.Rows(i)("Field") + "的【组合框值】！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Case "textbox"
                        ' A dialog-backed textbox produces three controls. A visible `subject_`
                        ' box shows a readable title, a small "Select" button opens a picker form,
                        ' and a hidden box named after the field holds the real key value that
                        ' gets saved.
                        If dt.Rows(i)("isDialog") = True Then
                            ctlDefine += "    Friend WithEvents subject_" & dt.Rows(i)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                            ctlCreate += "        Me.subject_" & dt.Rows(i)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                            ctlProp += "        'subject_" & dt.Rows(i)("caption") & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlProp += "        Me.subject_" & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                            ctlProp += "        Me.subject_" & dt.Rows(i)("Field") & ".Name = ""subject_" + dt.Rows(i)("Field") + """" & vbCrLf
                            ctlProp += "        Me.subject_" & dt.Rows(i)("Field") & ".TabIndex = " + tabIndex.ToString & vbCrLf
                            ctlProp += "        Me.subject_" & dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                            ctlProp += "        Me.subject_" & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(160, 25)" & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlAdd += "        Me.Controls.Add(Me.subject_" & dt.Rows(i)("Field") & ")" & vbCrLf
                            ' In edit mode the visible box shows the title looked up from the
                            ' dialog table, using the stored key from the loaded record.
                            init += "       subject_" + dt.Rows(i)("Field") & ".Text = power.getTableTitle(""" + dt.Rows(i)("dialog_table") + """,""" + dt.Rows(i)("dialog_field") + """,""" + dt.Rows(i)("dialog_title_field") + """,dt.rows(0)(""" + dt.Rows(i)("Field") + """))" & vbCrLf

                            ctlDefine += "    Friend WithEvents bt_" + dt.Rows(i)("Field") & " As System.Windows.Forms.Button" & vbCrLf
                            ctlCreate += "        Me.bt_" + dt.Rows(i)("Field") & " = New System.Windows.Forms.Button" & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlProp += "        'bt_" & dt.Rows(i)("Field") & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".FlatStyle = System.Windows.Forms.FlatStyle.Flat" & vbCrLf
                            ' The button sits 2 pixels to the right of the 160-pixel title box, at
                            ' box_left + 162.
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" + (box_left + 160 + 2).ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".Name = ""bt_" + dt.Rows(i)("Field") + """" & vbCrLf
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(24, 25)" & vbCrLf
                            ' Every picker button gets the literal TabIndex 61 instead of the
                            ' running counter.
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".TabIndex = 61" & vbCrLf
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".Text = ""Select""" & vbCrLf
                            ctlProp += "        Me.bt_" + dt.Rows(i)("Field") & ".UseVisualStyleBackColor = True" & vbCrLf
                            ctlAdd += "        Me.Controls.Add(Me.bt_" + dt.Rows(i)("Field") & ")" & vbCrLf

                            ' The generated click handler opens `dialog_form` in select mode and
                            ' tells it which field to return. On OK, it sets the visible title
                            ' through getTableTitle and puts the raw selected value in the hidden
                            ' box.
                            ctlEvent += "    Private Sub bt_" + dt.Rows(i)("Field") + "_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_" + dt.Rows(i)("Field") + ".Click" & vbCrLf
                            ctlEvent += "        Dim frm As New " + dt.Rows(i)("dialog_form") & "" & vbCrLf
                            ctlEvent += "        frm.flag = ""select""" & vbCrLf
                            ctlEvent += "        frm.returnField = """ + dt.Rows(i)("dialog_field") & """" & vbCrLf
                            ctlEvent += "        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then" & vbCrLf
                            ctlEvent += "            subject_" + dt.Rows(i)("Field") & ".Text = getTableTitle(""" & dt.Rows(i)("dialog_table") & """, """ + dt.Rows(i)("dialog_field") + """, """ + dt.Rows(i)("dialog_title_field") + """, frm.selectValue)" & vbCrLf
                            ctlEvent += "            " + dt.Rows(i)("Field") & ".Text = frm.selectValue" & vbCrLf
                            ctlEvent += "        End If" & vbCrLf
                            ctlEvent += "    End Sub" & vbCrLf & vbCrLf

                            ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                            ctlCreate += "        Me." + dt.Rows(i)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                            ctlProp += "        '" + dt.Rows(i)("caption") & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ' The hidden key box is placed after the button at box_left + 188 (160
                            ' + 24 + 2 + 2). Its size and position matter little, because it is
                            ' hidden.
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" + (box_left + 160 + 24 + 2 + 2).ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            ' Columns with these SQL numeric types start with the text "0" instead
                            ' of an empty string. Any other type name, including one not listed
                            ' here, starts empty.
                            If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                ctlProp += "        Me." + dt.Rows(i)("Field") & ".Text = ""0""" & vbCrLf
                            Else
                                ctlProp += "        Me." + dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                            End If
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(20, 25)" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") & ".Visible = False" & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") & ")" & vbCrLf
                            ' The hidden key box is loaded straight from the record, with no
                            ' conversion.
                            init += "       " + dt.Rows(i)("Field") + ".Text = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" & vbCrLf
                        Else
                            ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.TextBox" & vbCrLf
                            ctlCreate += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.TextBox" & vbCrLf
                            ctlProp += "        '" + dt.Rows(i)("caption") & vbCrLf
                            ctlProp += "        '" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                            ctlProp += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + tabIndex.ToString & vbCrLf
                            If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".Text = ""0""" & vbCrLf
                            Else
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".Text = """"" & vbCrLf
                            End If
                            ' A multi-line box is twice as tall (42 instead of 21) and gets
                            ' vertical scrollbars.
                            If dt.Rows(i)("multi") = True Then
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".Multiline = true" & vbCrLf
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".ScrollBars = System.Windows.Forms.ScrollBars.Vertical" & vbCrLf
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 42)" & vbCrLf
                            Else
                                ctlProp += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                            End If
                            ctlProp += "        '" & vbCrLf
                            ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") & ")" & vbCrLf

                            ' The plain textbox loads through ToString, which turns the stored
                            ' value into text for the Text property.
                            init += "       " + dt.Rows(i)("Field") + ".Text = dt.Rows(0)(""" + dt.Rows(i)("Field") + """).ToString()" & vbCrLf
                        End If
                    Case "datetimepicker"
                        ' The date picker uses the short date format with up/down spin buttons
                        ' instead of a drop-down calendar, and is 88 pixels wide.
                        ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.DateTimePicker" & vbCrLf
                        ctlCreate += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.DateTimePicker" & vbCrLf
                        ctlProp += "        '" + dt.Rows(i)("caption") & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Format = System.Windows.Forms.DateTimePickerFormat.Short" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(88, 21)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + tabIndex.ToString & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".ShowUpDown = True" & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" & vbCrLf
                        ' Edit mode assigns the stored value directly to the picker's value.
                        init += "       " + dt.Rows(i)("Field") + ".value = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" & vbCrLf
                    Case "numericupdown"
                        ctlDefine += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.NumericUpDown" & vbCrLf
                        ctlCreate += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.NumericUpDown" & vbCrLf
                        ' Like the masked box, the NumericUpDown is wrapped in BeginInit in the
                        ' creation section and EndInit after it is added, as in designer-generated
                        ' code.
                        ctlCreate += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                        ctlProp += "        '" + dt.Rows(i)("caption") & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + box_left.ToString + ", " + (rowTop - 4).ToString + ")" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(40, 21)" & vbCrLf
                        ctlProp += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + tabIndex.ToString & vbCrLf
                        ctlProp += "        '" & vbCrLf
                        ctlAdd += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" & vbCrLf
                        ctlAdd += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf
                        init += "       " + dt.Rows(i)("Field") + ".value = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" & vbCrLf
                End Select

                ' The counter advances here, so the tip label's header comment below shows the
                ' next number, not the one used by the editor.
                tabIndex += 1
                ctlDefine += "    Friend WithEvents tip_" + dt.Rows(i)("field") + " As System.Windows.Forms.Label" & vbCrLf
                ctlCreate += "        Me.tip_" + dt.Rows(i)("field") + " = New System.Windows.Forms.Label" & vbCrLf
                ctlProp += "        'Label" & tabIndex & vbCrLf
                ctlProp += "        '" & vbCrLf
                ctlProp += "        Me.tip_" + dt.Rows(i)("field") + ".AutoSize = True" & vbCrLf
                ctlProp += "        Me.tip_" + dt.Rows(i)("field") + ".Location = New System.Drawing.Point(" + yanzheng_left.ToString + ", " + rowTop.ToString + ")" & vbCrLf
                ctlProp += "        Me.tip_" + dt.Rows(i)("field") + ".Name = ""tip_" + dt.Rows(i)("field") + """" & vbCrLf
                ctlProp += "        Me.tip_" + dt.Rows(i)("field") + ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                ' The tip text is built from two parts. A "*" is added when both the js and jsnull
                ' flags are set, then a space and the tip text when a tip exists. So "* max 20", "
                ' max 20" and "*" are all possible, and a field with neither gets a single space.
                If dt.Rows(i)("tip") <> "" Or (dt.Rows(i)("js") = True And dt.Rows(i)("jsnull") = True) Then
                    Dim tipText As String = ""
                    If dt.Rows(i)("js") = True And dt.Rows(i)("jsnull") = True Then
                        tipText = "*"
                    End If
                    If dt.Rows(i)("tip") <> "" Then
                        tipText &= " " & dt.Rows(i)("tip")
                    End If
                    ctlProp += "        Me.tip_" & dt.Rows(i)("field") & ".Text = """ & tipText & """" & vbCrLf
                Else
                    ctlProp += "        Me.tip_" & dt.Rows(i)("field") & ".Text = "" """ & vbCrLf
                End If
                ctlProp += "        '" & vbCrLf
                ctlAdd += "        Me.Controls.Add(Me.tip_" + dt.Rows(i)("field") + ")" & vbCrLf
                ' The row moves down only after the last column of a row is filled. Only the field
                ' that closes the row is checked for a multi-line textbox, which adds 21 extra
                ' pixels to the row height.
                If j = columns - 1 Then
                    If dt.Rows(i)("EditType") = "textbox" And dt.Rows(i)("multi") = True Then
                        rowTop = rowTop + (allrowTop + 21)
                    Else
                        rowTop = rowTop + allrowTop
                    End If
                End If
                ' `j` cycles through 0 to columns-1. With columns=2 and rowHeight=30, the first
                ' two shown fields share rowTop=20, and the third starts at column 0 with
                ' rowTop=50.
                If j < columns - 1 Then
                    j += 1
                Else
                    j = 0
                End If
            End If
        Next

        ' This closes the `If flag = "mod"` block opened before the loop, after all per-field
        ' loading lines.
        init += "      End If" & vbCrLf

        ' The template is read from the vb.net folder under the application's startup path, using
        ' the system default encoding. The StreamReader constructor throws if the file is missing.
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & "\vb.net\" + "Form.vb", System.Text.Encoding.Default)

        ' The code appended here is a commented-out record lookup. It goes into the generated
        ' source as comments, after any combo setup calls.
        validate += vbCrLf
        validate += "        '先查找有没有这条记录，如果有则调出来" & vbCrLf
        validate += "        'sql = ""select top 1 id from " + dt.TableName + " where wl_id="" & wid" & vbCrLf
        validate += "        'dt = Power.GetDataTable(sql)" & vbCrLf
        validate += "        'If dt.Rows.Count = 0 Then" & vbCrLf
        validate += "        '   flag = ""add""" & vbCrLf
        validate += "        'Else" & vbCrLf
        validate += "        '   flag = ""mod""" & vbCrLf
        validate += "        '   id = dt.Rows(0)(""id"")" & vbCrLf
        validate += "        'End If" & vbCrLf & vbCrLf

        ' The whole template is read into memory and the reader is closed before any placeholder
        ' is replaced.
        Dim str As String = sr.ReadToEnd
        sr.Close()
        '控件声明
        str = str.Replace("{控件声明}", ctlDefine)
        '控件创建
        str = str.Replace("{控件创建}", ctlCreate)
        '控件属性设置
        str = str.Replace("{控件属性}", ctlProp)
        str = str.Replace("{控件添加}", ctlAdd)
        ' The generated class is named after the table with "Add" appended, so a table named
        ' "goods" gives the class "goodsAdd".
        str = str.Replace("{className}", dt.TableName + "Add")
        ' The setup text comes before the edit-mode block, so the combo setup calls appear in the
        ' generated code ahead of the setCombox calls that pick the stored values.
        str = str.Replace("{初始化}", validate + init)
        ' The save code for this placeholder comes from createAddEditCode, which is called when
        ' the replacement is made.
        str = str.Replace("{添加保存}", createAddEditCode())
        str = str.Replace("{事件处理}", ctlEvent)
        ' The caller gets the completed source text; nothing is written to disk here.
        createForm = str
    End Function
End Class
