' Generates the source of a Windows Forms add/edit form for the table held in the dt field, where
' each row of dt describes one column of that table. Every row marked FormShow becomes a caption
' label plus an editor control picked by its EditType, placed on a grid whose column count, row
' height and label offset come from the arguments. Generated fragments for declarations,
' construction, property setup, Controls.Add calls, record loading and click handlers are built up
' in parallel strings, then substituted into the same placeholders of two template files. When the
' path field is set, both results and a copy of the template resx are written there; the designer
' text and code text are also returned together, or an empty string after any exception.
Imports System.Text

Partial Public Class clsVbnet
    ''' <summary>
    ''' columns is the number of controls per grid row, rowHeight the vertical step between rows,
    ''' and labelLeft the x of a caption in the first grid column. The result is the filled designer
    ''' template, two blank lines, then the filled code template.
    ''' </summary>
    Public Function createListEdit(ByVal columns As Integer, ByVal rowHeight As Integer, ByVal labelLeft As Integer) As String
        Dim result As String = ""
        Dim s_designer As String
        Dim s_vb As String
        ' Accumulates one "Friend WithEvents" declaration per generated control, for the {控件声明}
        ' placeholder.
        Dim s_components As String = ""
        Dim s_new As String = ""
        Dim s_add As String = ""
        ' Receives whole Click handler subs, generated only for textbox rows that open a selection
        ' dialog.
        Dim s_handle As String = ""
        ' Accumulates the per-control property blocks (location, name, size, tab index, text) for
        ' the {控件属性} placeholder.
        Dim s_movequeue As String = ""
        ' Accumulates generated code that fills every control from an existing record when the
        ' form runs in "mod" mode; it is opened and closed around the field loop.
        Dim s_modvalue As String = ""
        ' Accumulates Power.initCombox calls for combo boxes bound to a lookup table; placed ahead
        ' of the record-loading code in {初始化}.
        Dim s_table_relation As String = ""

        ' Set once any textbox row has upload enabled, which switches the save code inserted for
        ' {添加保存}.
        Dim bo_binary As Boolean = False
        Try


            ' Both templates live under the application's startup folder and are read with the
            ' system default ANSI encoding, while the outputs are written as gb2312.
            Dim sPath As String = Application.StartupPath + "\vb.net\template_no_other\list_add.Designer.vb"
            Dim sr As New System.IO.StreamReader(sPath, System.Text.Encoding.Default)
            Dim content As String = ""
            content = sr.ReadToEnd()
            sr.Close()
            s_vb = ""
            sPath = Application.StartupPath + "\vb.net\template_no_other\list_add.vb"
            sr = New System.IO.StreamReader(sPath, System.Text.Encoding.Default)
            s_vb = sr.ReadToEnd()
            sr.Close()
            s_designer = content
            ' {tablename} is replaced right away; the other placeholders are filled only after the
            ' field loop has built their fragments.
            s_designer = s_designer.Replace("{tablename}", dt.TableName)
            s_vb = s_vb.Replace("{tablename}", dt.TableName)

            'ListEdit.Designer处理==========================
            Dim j As Integer = 0
            ' j is the grid column of the next visible field, running 0 to columns-1 and wrapping
            ' back to 0.
            Dim rowHeight_temp As Integer = rowHeight
            ' col is the y coordinate of the current grid row; captions sit at col and most
            ' editors at col-4 so their text lines up with the caption.
            Dim col As Integer = 20
            Dim i As Integer
            ' index numbers the "Label" comments and gives each editor its TabIndex; it rises by
            ' one per visible field and once more for a field that has a tip.
            Dim index As Integer = 1

            ' The generated loading code reads the record with the form's own id into dt and only
            ' proceeds when a row exists; the matching End If lines are appended after the loop.
            s_modvalue += "       '初始化控件的值" + vbCrLf
            s_modvalue += "       If flag = ""mod"" Then" + vbCrLf
            s_modvalue += "          sql = ""select * from " + dt.TableName + " where id="" & id" + vbCrLf
            s_modvalue += "             dt = Power.GetDataTable(sql)" + vbCrLf
            s_modvalue += "             If dt.Rows.Count > 0 Then" + vbCrLf

            ' Rows are processed in DataTable order, which is also the on-screen and tab order.
            For i = 0 To dt.Rows.Count - 1

                ' Rows with FormShow false get no control and do not use up a grid column or an
                ' index value.
                If dt.Rows(i)("FormShow") = True Then

                    ' Each grid column is 300 pixels wide. Example with labelLeft 20: j=0 gives
                    ' caption x 20, editor x 110, tip x 280; j=1 gives caption x 320, editor x
                    ' 410, tip x 580.
                    Dim lbl As Integer = labelLeft + 300 * j
                    Dim edit As Integer = 110 + 300 * j
                    Dim width As Integer = 280 + 300 * j
                    ' Captions are named lbl_ plus the field name; DataRow lookup ignores case
                    ' when only case differs, so "field" and "Field" read the same column.
                    s_components += "    Friend WithEvents lbl_" + dt.Rows(i)("field") + " As System.Windows.Forms.Label" + vbCrLf
                    s_new += "        Me.lbl_" + dt.Rows(i)("field") + " = New System.Windows.Forms.Label" + vbCrLf
                    s_movequeue += "        'Label" + index.ToString + vbCrLf
                    s_movequeue += "        '" + vbCrLf
                    s_movequeue += "        Me.lbl_" + dt.Rows(i)("field") + ".AutoSize = True" + vbCrLf
                    s_movequeue += "        Me.lbl_" & dt.Rows(i)("field") & ".Location = New System.Drawing.Point(" & lbl & ", " & col & ")" & vbCrLf
                    s_movequeue += "        Me.lbl_" + dt.Rows(i)("field") + ".Name = ""lbl_" + dt.Rows(i)("field") + """" + vbCrLf
                    s_movequeue += "        Me.lbl_" + dt.Rows(i)("field") + ".Size = New System.Drawing.Size(42, 17)" + vbCrLf
                    ' Every caption, and every tip label below, gets the fixed TabIndex 2 rather
                    ' than a value from index.
                    s_movequeue += "        Me.lbl_" + dt.Rows(i)("field") + ".TabIndex = 2" + vbCrLf
                    s_movequeue += "        Me.lbl_" + dt.Rows(i)("field") + ".Text = """ + dt.Rows(i)("caption") + ":""" + vbCrLf
                    s_movequeue += "        '" + vbCrLf

                    s_add += "        Me.Controls.Add(Me.lbl_" + dt.Rows(i)("field") + ")" + vbCrLf
                    ' An EditType that matches none of the cases still produces its caption (and
                    ' tip), but no editor and no loading code.
                    Dim tp As String = dt.Rows(i)("EditType").ToString

                    Select Case tp
                        Case "MaskedBox"
                            ' The masked edit box is an ActiveX host, so it is bracketed by
                            ' BeginInit in the creation fragment and EndInit after Controls.Add,
                            ' following the designer's pattern.
                            s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As AxMSMask.AxMaskEdBox" + vbCrLf
                            s_new += "        Me." + dt.Rows(i)("Field") + " = New AxMSMask.AxMaskEdBox" + vbCrLf
                            s_new += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).BeginInit()" + vbCrLf
                            s_movequeue += "        '" + dt.Rows(i)("Field") + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                            ' The control state is read from the form's resources under the key
                            ' "<Field>.OcxState".
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".OcxState = CType(resources.GetObject(""" + dt.Rows(i)("Field") + ".OcxState""), System.Windows.Forms.AxHost.State)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                            s_add += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).EndInit()" + vbCrLf
                        ' A radio button shows the row's caption as its own text in addition to
                        ' the caption label.
                        Case "optionbox"
                            s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.RadioButton" + vbCrLf
                            s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.RadioButton" + vbCrLf
                            s_movequeue += "        '" + dt.Rows(i)("Field") + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text =  """ + dt.Rows(i)("caption") + """" + vbCrLf
                            s_movequeue += "        '" + vbCrLf

                            s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                        Case "checkbox"
                            ' checkValue holds one option per line in the form value|text; without
                            ' it no checkboxes are built and the user is told to define the
                            ' options.
                            If dt.Rows(i)("checkValue") <> "" Then
                                Dim checkValue As String = Trim(dt.Rows(i)("checkValue"))
                                Dim checkArray As String()
                                ' The String argument is narrowed to its first character, so the
                                ' split happens on carriage returns and every piece after the
                                ' first keeps a leading line feed; that is why vbLf is stripped
                                ' from the value part below.
                                checkArray = checkValue.Split(vbCrLf)
                                ' The generated code reads the stored field as a comma-separated
                                ' string and, for each part, ticks every checkbox whose Tag equals
                                ' that part. Example: stored "1,3" checks the boxes tagged 1 and
                                ' 3.
                                s_modvalue += "       Dim " + dt.Rows(i)("Field") + " As String = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" + vbCrLf
                                s_modvalue += "       Dim " + dt.Rows(i)("Field") + "_i As Integer" + vbCrLf
                                s_modvalue += "       Dim " + dt.Rows(i)("Field") + "Array() As String" + vbCrLf
                                s_modvalue += "       " + dt.Rows(i)("Field") + "Array = " + dt.Rows(i)("Field") + ".Split("","")" + vbCrLf
                                s_modvalue += "       For " + dt.Rows(i)("Field") + "_i = 0 To " + dt.Rows(i)("Field") + "Array.Length-1" + vbCrLf

                                ' Checkboxes flow left to right from the editor position in steps
                                ' of 90 pixels, using their own x and y copies so the grid
                                ' position variables stay unchanged.
                                Dim _edit As Integer = edit
                                Dim _col As Integer = col
                                Dim cb_index As Integer
                                For cb_index = 0 To checkArray.Length - 1
                                    ' Only lines with a pipe after the first character become
                                    ' checkboxes; skipped lines still use up a cb_index, so the
                                    ' numbered control names may have gaps.
                                    If checkArray(cb_index).IndexOf("|") > 0 Then
                                        checkArray(cb_index) = checkArray(cb_index).Replace(vbCrLf, "")
                                        Dim eachValue() As String
                                        ' The part before the pipe is the value stored in Tag and
                                        ' written to the record; the part after it is the visible
                                        ' text.
                                        eachValue = checkArray(cb_index).Split("|")
                                        Dim fieldText As String = eachValue(1)
                                        Dim fieldRealValue As String = eachValue(0).Replace(vbLf, "")
                                        ' Each checkbox is named after the field plus its option
                                        ' position, for example hobby0, hobby1.
                                        s_components += "    Friend WithEvents " & dt.Rows(i)("Field") & cb_index & " As System.Windows.Forms.CheckBox" & vbCrLf
                                        s_new += "        Me." & dt.Rows(i)("Field") & cb_index & " = New System.Windows.Forms.CheckBox" & vbCrLf
                                        s_movequeue += "        '" & dt.Rows(i)("Field") & cb_index & vbCrLf
                                        s_movequeue += "        '" + vbCrLf
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".Location = New System.Drawing.Point(" & _edit & ", " & _col & ")" & vbCrLf
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".Name = """ & dt.Rows(i)("Field") & cb_index & """" & vbCrLf
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                                        ' All checkboxes of one field share the same TabIndex.
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".TabIndex = " & index.ToString & vbCrLf
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".Text =  """ & fieldText & """" & vbCrLf
                                        s_movequeue += "        Me." & dt.Rows(i)("Field") & cb_index & ".Tag =  """ & fieldRealValue & """" & vbCrLf
                                        s_movequeue += "        '" + vbCrLf

                                        s_add += "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & cb_index & ")" & vbCrLf

                                        ' These If blocks land inside the generated For loop
                                        ' opened above, so each checkbox is tested against every
                                        ' stored part.
                                        s_modvalue += "       If " & dt.Rows(i)("Field") & cb_index & ".Tag = " & dt.Rows(i)("Field") & "Array(" & dt.Rows(i)("Field") & "_i) Then" & vbCrLf
                                        s_modvalue += "           " & dt.Rows(i)("Field") & cb_index & ".Checked = True" & vbCrLf
                                        s_modvalue += "       End If" + vbCrLf

                                        ' A new line starts once x passes 800. From edit 110 the
                                        ' boxes sit at 110, 200 … 740 (eight per line); the next
                                        ' step reaches 830, so x resets to 110 and y moves down by
                                        ' rowHeight. The main col is not advanced by these extra
                                        ' lines.
                                        _edit = _edit + 90
                                        If _edit > 800 Then
                                            _edit = edit
                                            _col = _col + rowHeight_temp
                                        End If
                                    End If
                                Next

                                ' Closes the generated For loop over the stored comma-separated
                                ' parts.
                                s_modvalue += "       Next" + vbCrLf

                            Else
                                MessageBox.Show("请设置多选框" + dt.Rows(i)("Field") + "(" + dt.Rows(i)("caption") + ")" + "的选项值!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                            End If
                        Case "combox"
                            ' A combo box can get a fixed item list from comboxValue, a lookup
                            ' table from comboxTable, or both.
                            s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.ComboBox" + vbCrLf
                            s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.ComboBox" + vbCrLf
                            s_movequeue += "        '" + dt.Rows(i)("Field") + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            ' comboxValue holds one item per line; each nonblank line becomes one
                            ' quoted string in an Items.AddRange call.
                            If dt.Rows(i)("comboxValue").ToString().Trim() <> "" Then
                                Dim comboxValues As String = ""
                                Dim v_temp As String = Trim(dt.Rows(i)("comboxValue"))
                                ' As with checkboxes, this splits only on carriage returns, so
                                ' both vbLf and vbCr are stripped from each piece next.
                                Dim arr As String() = v_temp.Split(vbCrLf)
                                Dim arr_i As Integer
                                For arr_i = 0 To arr.Length - 1
                                    arr(arr_i) = arr(arr_i).Replace(vbLf, "")
                                    arr(arr_i) = arr(arr_i).Replace(vbCr, "")
                                    ' Example: "Yes\r\nNo\r\n" gives the pieces "Yes", "No" and an
                                    ' empty one after cleanup, producing "Yes","No", before the
                                    ' trailing comma is dropped.
                                    If arr(arr_i) <> "" And arr(arr_i) <> vbCrLf Then
                                        comboxValues += """" + arr(arr_i) + ""","
                                    End If
                                Next
                                ' Drops the trailing comma after the last quoted item. The test
                                ' above ensures at least one line is not blank.
                                comboxValues = comboxValues.Substring(0, comboxValues.Length - 1)
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Items.AddRange(New Object() {" + comboxValues + "})" + vbCrLf
                            End If
                            ' A lookup table needs a relation or title field; the generated
                            ' initCombox call passes table, title field, relation field, the
                            ' comboxTabletjField and order-by columns, and a "--caption--"
                            ' placeholder text.
                            If dt.Rows(i)("comboxTable") <> "" Then
                                If dt.Rows(i)("comboxTableRelationField") <> "" Or dt.Rows(i)("comboxTableTitleField") <> "" Then
                                    s_table_relation += "       Power.initCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTable") + """, """ + dt.Rows(i)("comboxTableTitleField") + """, """ + dt.Rows(i)("comboxTableRelationField") + """,""" + dt.Rows(i)("comboxTabletjField") + """,""" + dt.Rows(i)("comboxTableOrderbyField") + """,""--" + dt.Rows(i)("caption") + "--"")" + vbCrLf
                                Else
                                    ' Neither relation nor title field is set, so no initCombox
                                    ' call is generated for this table-bound combo.
                                    MessageBox.Show("请设置组合框的关联字段和提示字段!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If

                            s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text = """"" + vbCrLf
                            ' DropDownList restricts the user to the listed items, so the Text set
                            ' just before is only a starting value.
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" + vbCrLf
                            s_movequeue += "        '" + vbCrLf

                            s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                            ' To load a record, a table-bound combo is set through its relation
                            ' field; a value-list combo is set from the stored value directly.
                            ' Missing settings only show a message and leave out the loading line.
                            If dt.Rows(i)("comboxTable") <> "" Then
                                If dt.Rows(i)("comboxTableRelationField") <> "" Then
                                    s_modvalue += "       Power.setCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTableRelationField") + """, dt.Rows(0)(""" + dt.Rows(i)("Field") + """))" + vbCrLf
                                Else
                                    MessageBox.Show("请设置" + dt.Rows(i)("Field") + "的【组合框关联字段】！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Else
                                If dt.Rows(i)("comboxValue") <> "" Then
                                    s_modvalue += "       Power.setCombox(" + dt.Rows(i)("Field") + ", dt.Rows(0)(""" + dt.Rows(i)("Field") + """))" + vbCrLf
                                Else
                                    MessageBox.Show("请设置" + dt.Rows(i)("Field") + "的【组合框值】！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If
                        Case "textbox"
                            ' A dialog textbox becomes three controls: a visible subject_ box for
                            ' the display title, a "Select" button, and a hidden textbox named
                            ' after the field that holds the value actually saved.
                            If dt.Rows(i)("isDialog") = True Then
                                s_components += "    Friend WithEvents subject_" + dt.Rows(i)("Field") + " As System.Windows.Forms.TextBox" + vbCrLf
                                s_new += "        Me.subject_" + dt.Rows(i)("Field") + " = New System.Windows.Forms.TextBox" + vbCrLf
                                s_movequeue += "        'subject_" + dt.Rows(i)("caption") + vbCrLf
                                s_movequeue += "        '" + vbCrLf
                                s_movequeue += "        Me.subject_" & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                                s_movequeue += "        Me.subject_" + dt.Rows(i)("Field") + ".Name = ""subject_" + dt.Rows(i)("Field") + """" + vbCrLf
                                s_movequeue += "        Me.subject_" + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                                s_movequeue += "        Me.subject_" + dt.Rows(i)("Field") + ".Text = """"" + vbCrLf
                                s_movequeue += "        Me.subject_" + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 25)" + vbCrLf
                                s_movequeue += "        '" + vbCrLf

                                s_add += "        Me.Controls.Add(Me.subject_" + dt.Rows(i)("Field") + ")" + vbCrLf

                                ' When loading a record, the title shown is looked up from the
                                ' stored key through dialog_table, dialog_field and
                                ' dialog_title_field.
                                s_modvalue += "       subject_" + dt.Rows(i)("Field") + ".Text = power.getTableTitle(""" + dt.Rows(i)("dialog_table") + """,""" + dt.Rows(i)("dialog_field") + """,""" + dt.Rows(i)("dialog_title_field") + """,dt.rows(0)(""" + dt.Rows(i)("Field") + """))" + vbCrLf

                                s_components += "    Friend WithEvents bt_" + dt.Rows(i)("Field") + " As System.Windows.Forms.Button" + vbCrLf
                                s_new += "        Me.bt_" + dt.Rows(i)("Field") + " = New System.Windows.Forms.Button" + vbCrLf
                                s_movequeue += "        '" + vbCrLf
                                s_movequeue += "        'bt_" + dt.Rows(i)("Field") + vbCrLf
                                s_movequeue += "        '" + vbCrLf
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".FlatStyle = System.Windows.Forms.FlatStyle.Flat" + vbCrLf
                                ' The button sits right of the 160-pixel subject box with a
                                ' 2-pixel gap. Example: edit 110 puts it at x 272.
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + (edit + 160 + 2).ToString + ", " + (col - 4).ToString + ")" + vbCrLf
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".Name = ""bt_" + dt.Rows(i)("Field") + """" + vbCrLf
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(24, 25)" + vbCrLf
                                ' Every dialog button gets TabIndex 61, whatever the field's
                                ' position.
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".TabIndex = 61" + vbCrLf
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".Text = ""Select""" + vbCrLf
                                s_movequeue += "        Me.bt_" + dt.Rows(i)("Field") + ".UseVisualStyleBackColor = True" + vbCrLf

                                s_add += "        Me.Controls.Add(Me.bt_" + dt.Rows(i)("Field") + ")" + vbCrLf

                                ' The handler opens the dialog_form form in "select" mode, asks it
                                ' to return dialog_field, and on OK fills the title box and the
                                ' hidden value box from frm.selectValue.
                                s_handle += "    Private Sub bt_" + dt.Rows(i)("Field") + "_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_" + dt.Rows(i)("Field") + ".Click" + vbCrLf
                                s_handle += "        Dim frm As New " + dt.Rows(i)("dialog_form") + "" + vbCrLf
                                s_handle += "        frm.flag = ""select""" + vbCrLf
                                s_handle += "        frm.returnField = """ + dt.Rows(i)("dialog_field") + """" + vbCrLf
                                s_handle += "        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then" + vbCrLf
                                s_handle += "            subject_" + dt.Rows(i)("Field") + ".Text = getTableTitle(""" + dt.Rows(i)("dialog_table") + """, """ + dt.Rows(i)("dialog_field") + """, """ + dt.Rows(i)("dialog_title_field") + """, frm.selectValue)" + vbCrLf
                                s_handle += "            " + dt.Rows(i)("Field") + ".Text = frm.selectValue" + vbCrLf
                                s_handle += "        End If" + vbCrLf
                                s_handle += "    End Sub" + vbCrLf + vbCrLf

                                s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.TextBox" + vbCrLf
                                s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.TextBox" + vbCrLf
                                s_movequeue += "        '" + dt.Rows(i)("caption") + vbCrLf
                                s_movequeue += "        '" + vbCrLf
                                ' The hidden value box is placed after the 24-pixel button with
                                ' another gap. Example: edit 110 gives x 298.
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Location = New System.Drawing.Point(" + (edit + 160 + 24 + 2 + 2).ToString + ", " + (col - 4).ToString + ")" + vbCrLf
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                                ' Numeric SQL column types start with "0" so an untouched field
                                ' still holds a number; all other types start empty. The same list
                                ' is used for plain textboxes below.
                                If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text = ""0""" + vbCrLf
                                Else
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text = """"" + vbCrLf
                                End If
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(20, 25)" + vbCrLf
                                ' Hidden because the user edits this value only through the
                                ' dialog, never by typing.
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Visible = False" + vbCrLf
                                s_movequeue += "        '" + vbCrLf

                                s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                                s_modvalue += "       " + dt.Rows(i)("Field") + ".Text = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" + vbCrLf

                            ElseIf dt.Rows(i)("upload") = True Then
                                ' An upload textbox is replaced by the uc_upfile user control,
                                ' whose byte data is loaded from the record; this also switches
                                ' the save code chosen after the loop.
                                bo_binary = True
                                s_components += "    Friend WithEvents Uc_upfile_" + dt.Rows(i)("Field") + " As 签到管理系统.uc_upfile" + vbCrLf
                                s_new += "        Me.Uc_upfile_" + dt.Rows(i)("Field") + " = New 签到管理系统.uc_upfile" + vbCrLf
                                s_movequeue += "                '" + vbCrLf
                                s_movequeue += "                'Uc_upfile_" + dt.Rows(i)("Field") + "" + vbCrLf
                                s_movequeue += "                '" + vbCrLf
                                s_movequeue += "                Me.Uc_upfile_" + dt.Rows(i)("Field") + ".AutoSize = True" + vbCrLf
                                ' Starts with a one-byte array, so data is not empty before a file
                                ' is chosen.
                                s_movequeue += "                Me.Uc_upfile_" + dt.Rows(i)("Field") + ".data = New Byte() {CType(0, Byte)}" + vbCrLf
                                s_movequeue += "                Me.Uc_upfile_" & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & "," & (col - 4).ToString & ")" & vbCrLf
                                s_movequeue += "                Me.Uc_upfile_" + dt.Rows(i)("Field") + ".Name = ""Uc_upfile_" + dt.Rows(i)("Field") + """" + vbCrLf
                                ' The 60-pixel height matches the 65-pixel row step used when an
                                ' upload field ends a grid row.
                                s_movequeue += "                Me.Uc_upfile_" + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(220, 60)" + vbCrLf
                                s_movequeue += "                Me.Uc_upfile_" + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                                s_add += "        Me.Controls.Add(Me.Uc_upfile_" + dt.Rows(i)("Field") + ")" + vbCrLf
                                s_modvalue += "       Uc_upfile_" + dt.Rows(i)("Field") + ".data = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" + vbCrLf

                            Else
                                ' An ordinary textbox; number-type fields default to "0" as above.
                                s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.TextBox" + vbCrLf
                                s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.TextBox" + vbCrLf
                                s_movequeue += "        '" + dt.Rows(i)("caption") + vbCrLf
                                s_movequeue += "        '" + vbCrLf
                                s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                                s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                                If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text = ""0""" + vbCrLf
                                Else
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Text = """"" + vbCrLf
                                End If
                                ' A multiline box is 42 pixels high, twice the usual 21, and the
                                ' grid row step adds 21 when this field ends a row.
                                If dt.Rows(i)("multi") = True Then
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Multiline = true" + vbCrLf
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".ScrollBars = System.Windows.Forms.ScrollBars.Vertical" + vbCrLf
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 42)" + vbCrLf
                                Else
                                    s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(160, 21)" + vbCrLf
                                End If
                                s_movequeue += "        '" + vbCrLf

                                s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                                ' ToString turns a DBNull value from the record into an empty
                                ' string instead of assigning it directly.
                                s_modvalue += "       " + dt.Rows(i)("Field") + ".Text = dt.Rows(0)(""" + dt.Rows(i)("Field") + """).ToString()" + vbCrLf
                            End If

                        ' A short-format date with up/down spin buttons instead of a drop-down
                        ' calendar; it is loaded from the record through its Value.
                        Case "datetimepicker"

                            s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.DateTimePicker" + vbCrLf
                            s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.DateTimePicker" + vbCrLf
                            s_movequeue += "        '" + dt.Rows(i)("caption") + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Format = System.Windows.Forms.DateTimePickerFormat.Short" + vbCrLf
                            s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(88, 21)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".ShowUpDown = True" + vbCrLf
                            s_movequeue += "        '" + vbCrLf

                            s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                            s_modvalue += "       " + dt.Rows(i)("Field") + ".value = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" + vbCrLf
                        ' NumericUpDown needs the same BeginInit/EndInit bracketing as the masked
                        ' edit box.
                        Case "numericupdown"

                            s_components += "    Friend WithEvents " + dt.Rows(i)("Field") + " As System.Windows.Forms.NumericUpDown" + vbCrLf
                            s_new += "        Me." + dt.Rows(i)("Field") + " = New System.Windows.Forms.NumericUpDown" + vbCrLf
                            s_new += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).BeginInit()" + vbCrLf
                            s_movequeue += "        '" + dt.Rows(i)("caption") + vbCrLf
                            s_movequeue += "        '" + vbCrLf
                            s_movequeue += "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & edit & ", " & (col - 4).ToString & ")" & vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Name = """ + dt.Rows(i)("Field") + """" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".Size = New System.Drawing.Size(40, 21)" + vbCrLf
                            s_movequeue += "        Me." + dt.Rows(i)("Field") + ".TabIndex = " + index.ToString + vbCrLf
                            s_movequeue += "        '" + vbCrLf

                            s_add += "        Me.Controls.Add(Me." + dt.Rows(i)("Field") + ")" + vbCrLf
                            s_add += "        CType(Me." + dt.Rows(i)("Field") + ", System.ComponentModel.ISupportInitialize).EndInit()" + vbCrLf
                            s_modvalue += "       " + dt.Rows(i)("Field") + ".value = dt.Rows(0)(""" + dt.Rows(i)("Field") + """)" + vbCrLf
                    End Select

                    ' A nonempty tip adds a label right of the editor at the tip x; it takes one
                    ' index value, so the editor of the next field gets a TabIndex one higher.
                    If dt.Rows(i)("tip") <> "" Then
                        index = index + 1
                        s_components += "    Friend WithEvents lblTip_" + dt.Rows(i)("field") + " As System.Windows.Forms.Label" + vbCrLf
                        s_new += "        Me.lblTip_" + dt.Rows(i)("field") + " = New System.Windows.Forms.Label" + vbCrLf
                        s_movequeue += "        'Label" + index.ToString + vbCrLf
                        s_movequeue += "        '" + vbCrLf
                        s_movequeue += "        Me.lblTip_" + dt.Rows(i)("field") + ".AutoSize = True" + vbCrLf
                        s_movequeue += "        Me.lblTip_" & dt.Rows(i)("field") & ".Location = New System.Drawing.Point(" & width & ", " & col & ")" & vbCrLf
                        s_movequeue += "        Me.lblTip_" + dt.Rows(i)("field") + ".Name = ""lblTip_" + dt.Rows(i)("field") + """" + vbCrLf
                        s_movequeue += "        Me.lblTip_" + dt.Rows(i)("field") + ".Size = New System.Drawing.Size(42, 17)" + vbCrLf
                        s_movequeue += "        Me.lblTip_" + dt.Rows(i)("field") + ".TabIndex = 2" + vbCrLf
                        s_movequeue += "        Me.lblTip_" + dt.Rows(i)("field") + ".Text = """ + dt.Rows(i)("tip") + """" + vbCrLf
                        s_movequeue += "        '" + vbCrLf
                        s_add += "        Me.Controls.Add(Me.lblTip_" + dt.Rows(i)("field") + ")" + vbCrLf
                    End If

                    ' Moves to the next index for the next visible field.
                    index = index + 1

                    ' The row advances only after the last grid column is filled, and only that
                    ' field's type decides the step; a tall control in an earlier column does not
                    ' enlarge the row.
                    If j = columns - 1 Then
                        If dt.Rows(i)("EditType") = "textbox" And dt.Rows(i)("multi") = True Then
                            ' Adds the extra 21 pixels a multiline textbox takes. Example:
                            ' rowHeight 30 moves the next row down 51 pixels.
                            col += rowHeight_temp + 21
                        Else
                            If dt.Rows(i)("upload") Then
                                ' An upload control in the last column moves the next row down by
                                ' a fixed 65 pixels, ignoring rowHeight.
                                col += 65
                            Else
                                col += rowHeight_temp
                            End If
                        End If


                    End If


                    If j < columns - 1 Then
                        j += 1
                    Else
                        j = 0
                    End If
                End If
            Next

            ' Closes the generated "rows exist" and "mod mode" blocks opened before the loop.
            s_modvalue += "         End If" + vbCrLf
            s_modvalue += "      End If" + vbCrLf

            ' s_edit emits only commented-out sample lines in the generated form, showing how flag
            ' and id could be derived from an existing record.
            Dim s_edit As String = ""
            s_edit += vbCrLf
            s_edit += "        '先查找有没有这条记录，如果有则调出来" + vbCrLf
            s_edit += "        'sql = ""select top 1 id from " + dt.TableName + " where wl_id="" & wid" + vbCrLf
            s_edit += "        'dt = Power.GetDataTable(sql)" + vbCrLf
            s_edit += "        'If dt.Rows.Count = 0 Then" + vbCrLf
            s_edit += "        '   flag = ""add""" + vbCrLf
            s_edit += "        'Else" + vbCrLf
            s_edit += "        '   flag = ""mod""" + vbCrLf
            s_edit += "        '   id = dt.Rows(0)(""id"")" + vbCrLf
            s_edit += "        'End If" + vbCrLf + vbCrLf

            ' Each fragment replaces its placeholder in the designer template; a template lacking
            ' a placeholder simply leaves that fragment out.
            s_designer = s_designer.Replace("{控件声明}", s_components)
            s_designer = s_designer.Replace("{控件创建}", s_new)
            s_designer = s_designer.Replace("{控件属性}", s_movequeue)
            s_designer = s_designer.Replace("{控件添加}", s_add)
            ' The generated class name is the table name plus "Add", while the output files use
            ' "_add".
            s_designer = s_designer.Replace("{className}", dt.TableName + "Add")
            ' The initCombox calls come first, then the sample lines, then the record-loading
            ' code, so combos are initialized before the setCombox calls run.
            s_designer = s_designer.Replace("{初始化}", s_table_relation + s_edit + s_modvalue)
            ' Upload fields take the save code from createEditCode_binnay; otherwise
            ' createAddEditCode is used.
            If bo_binary Then
                s_designer = s_designer.Replace("{添加保存}", createEditCode_binnay)
            Else
                s_designer = s_designer.Replace("{添加保存}", createAddEditCode)
            End If

            s_designer = s_designer.Replace("{事件处理}", s_handle)
            'ListEdit.vb处理==========================

            s_vb = s_vb.Replace("{控件声明}", s_components)
            ' The code template gets exactly the same substitutions as the designer template.
            s_vb = s_vb.Replace("{控件创建}", s_new)
            s_vb = s_vb.Replace("{控件属性}", s_movequeue)
            s_vb = s_vb.Replace("{控件添加}", s_add)
            s_vb = s_vb.Replace("{className}", dt.TableName + "Add")
            s_vb = s_vb.Replace("{初始化}", s_table_relation + s_edit + s_modvalue)
            If bo_binary Then
                s_vb = s_vb.Replace("{添加保存}", createEditCode_binnay)
            Else
                s_vb = s_vb.Replace("{添加保存}", createAddEditCode)
            End If

            s_vb = s_vb.Replace("{事件处理}", s_handle)


            ' With no output folder set, nothing is written and the texts are only returned.
            If path <> "" Then
                ' Overwrites any existing file of the same name (append is False) and writes it as
                ' gb2312.
                Dim IO As System.IO.StreamWriter = New System.IO.StreamWriter(path + "\" + dt.TableName + "_add.Designer.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                IO.Write(s_designer)
                IO.Close()

                IO = New System.IO.StreamWriter(path + "\" + dt.TableName + "_add.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                IO.Write(s_vb)
                IO.Close()
                ' The template resx is copied unchanged next to the generated files, overwriting
                ' any existing one.
                System.IO.File.Copy(Application.StartupPath + "\vb.net\template_no_other\list_add.resx", path + "\" + dt.TableName + "_add.resx", True)

            End If

            ' Returned whether or not files were written.
            result = s_designer + vbCrLf + vbCrLf + s_vb
        Catch ex As Exception
            ' Any failure, such as a missing template or a DBNull value where a string is
            ' compared, shows only the stack trace and returns an empty string; files already
            ' written stay in place.
            MessageBox.Show(ex.StackTrace)
            result = ""
        End Try

        Return result
    End Function

End Class
