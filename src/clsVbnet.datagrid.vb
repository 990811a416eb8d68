Imports System
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class clsVbnet
    ''' <summary>
    ''' 创建列表窗体程序
    ''' </summary> 
    Public Function createDatagrid(ByVal file_name As String, ByVal edit_file_name As String) As String
        Dim filed_text As String

        Dim tmp_v1, tmp_v2, tmp_v3, tmp_v4 As String
        Dim i, top_1, top_2 As Integer
        Dim combox_define, combox_show, combox_attr, combox_add, combox_init, search_eventhander As String
        Dim combox_search_code, date_search_code As String
        Dim sr As StreamReader
        Dim st As String
        tmp_v1 = "" : tmp_v2 = "" : tmp_v4 = ""
        tmp_v3 = ""

        ' A single pass builds four fragments for each shown field: the declaration (tmp_v1), the
        ' construction (tmp_v2), the properties (tmp_v4) and a comma list for adding the columns
        ' (tmp_v3). Every column is read-only, 75 wide and shows an empty string for nulls.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True Then
                tmp_v1 += "    Friend WithEvents dgc_" & dt.Rows(i).Item("Field") & " As System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                tmp_v2 += "        Me.dgc_" & dt.Rows(i).Item("Field") & " = New System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                tmp_v4 += "        '" & vbCrLf
                tmp_v4 += "        'dgc_" & dt.Rows(i).Item("Field") & vbCrLf
                tmp_v4 += "        '" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".Format = """"" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".FormatInfo = Nothing" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".HeaderText = """ & dt.Rows(i).Item("caption") & """" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".MappingName = """ & dt.Rows(i).Item("Field") & """" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".ReadOnly = True" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".Width = 75" & vbCrLf
                tmp_v4 += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".NullText = """""

                tmp_v3 += "Me.dgc_" & dt.Rows(i).Item("Field") & ","

            End If

        Next
        ' This strips the trailing comma from the column list. At least one row must have
        ' dataListShow set, because an empty tmp_v3 makes Substring(0, -1) throw.
        tmp_v3 = tmp_v3.Substring(0, tmp_v3.Length - 1)
        combox_search_code = ""
        combox_define = "" : combox_add = "" : combox_attr = "" : combox_show = ""
        date_search_code = ""
        search_eventhander = ""
        combox_init = ""

        ' Despite their names, top_1 is the X and top_2 is the Y position of the next search combo
        ' box inside Panel1.
        top_1 = 10
        top_2 = 45

        ''查询控件
        For i = 0 To dt.Rows.Count - 1
            ' Only fields that are both searchable and edited through a combo box get a search
            ' control. Every generated combo box uses DropDownList style, a size of 110x23 and
            ' TabIndex 19.
            If dt.Rows(i).Item("seekby") = True And dt.Rows(i).Item("EditType") = "combox" Then
                combox_define += "Friend WithEvents " & dt.Rows(i).Item("field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                combox_add += "Me." & dt.Rows(i).Item("field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                combox_show += "Me.Panel1.Controls.Add(Me." & dt.Rows(i).Item("field") & ")" & vbCrLf
                combox_attr += "'" & vbCrLf
                combox_attr += "'" & dt.Rows(i).Item("field") & "" & vbCrLf
                combox_attr += "'" & vbCrLf
                combox_attr += "Me." & dt.Rows(i).Item("field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf
                combox_attr += "Me." & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & top_1 & ", " & top_2 & ")" & vbCrLf
                combox_attr += "Me." & dt.Rows(i).Item("field") & ".Name = """ & dt.Rows(i).Item("field") & """" & vbCrLf
                combox_attr += "Me." & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(110, 23)" & vbCrLf
                combox_attr += "Me." & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf

                combox_search_code += "if not isdbnull(" & dt.Rows(i).Item("field") & ".SelectedValue) then" & vbCrLf
                ' Types containing "char" or "text" get their selected value wrapped in single
                ' quotes in the generated condition, and all other types are appended bare. For
                ' example, a varchar field dept yields tj+=" and dept='" & dept.SelectedValue &
                ' "'".
                If dt.Rows(i).Item("Type") Like "*char*" Or dt.Rows(i).Item("Type") Like "*text*" Then
                    combox_search_code += " tj+="" and " & dt.Rows(i).Item("field") & "='"" & " & dt.Rows(i).Item("field") & ".SelectedValue" & " & ""'""" & vbCrLf
                Else
                    combox_search_code += " tj+="" and " & dt.Rows(i).Item("field") & "="" & " & dt.Rows(i).Item("field") & ".SelectedValue" & vbCrLf
                End If
                combox_search_code += "end if" + vbCrLf

                ' The generated call passes the combo box's table, title, relation, condition and
                ' order-by fields, and its last argument is the caption wrapped in "--".
                combox_init += "Power.initCombox(" & dt.Rows(i).Item("Field") & ", """ & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """,""" & dt.Rows(i).Item("comboxTabletjField") & """,""" & dt.Rows(i).Item("comboxTableOrderbyField") & """,""--" & dt.Rows(i).Item("caption") & "--"")" & vbCrLf

                ' Each combo box moves 120 to the right. After the fifth one (X 490 becomes 610,
                ' which is over 600), X resets to 10 and Y grows by 30. The sixth combo box
                ' therefore lands at (10, 75).
                top_1 += 120
                If top_1 > 600 Then
                    top_1 = 10
                    top_2 += 30
                End If

                ' The generated handler refreshes the data only when the form's init flag is true,
                ' so selection changes made while the combo boxes are still being filled do not
                ' trigger a refresh.
                search_eventhander += "Private Sub " & dt.Rows(i).Item("Field") & "_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(i).Item("Field") & ".SelectedValueChanged" & vbCrLf
                search_eventhander += "    If init Then data_refresh()" & vbCrLf
                search_eventhander += "End Sub" & vbCrLf & vbCrLf
            End If

        Next

        Dim combox_field_type = ""
        Dim combox_field_type_value = ""

        ' Shown combo columns in the generated dt_clone are retyped to String so that they can
        ' hold titles instead of the raw stored values. For the "code" table only, a lookup table
        ' is loaded once up front, filtered by comboxTabletjField when that field is non-empty.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True And dt.Rows(i).Item("EditType") = "combox" Then
                combox_field_type += "dt_clone.Columns(""" & dt.Rows(i).Item("Field") & """).DataType = System.Type.GetType(""System.String"")" & vbCrLf
                If dt.Rows(i).Item("comboxTable") = "code" Then
                    If dt.Rows(i).Item("comboxTabletjField") <> "" Then
                        combox_field_type += "dim dt_combox_" & dt.Rows(i).Item("Field") & " as DataTable = Power.GetDataTable(""select " & dt.Rows(i).Item("comboxTableRelationField") & "," & dt.Rows(i).Item("comboxTableTitleField") & " from " & dt.Rows(i).Item("comboxTable") & " where 1=1 and " & dt.Rows(i).Item("comboxTabletjField") & """) '定义组合框表" & dt.Rows(i).Item("Field") & "" & vbCrLf
                    Else
                        combox_field_type += "dim dt_combox_" & dt.Rows(i).Item("Field") & " as DataTable = Power.GetDataTable(""select " & dt.Rows(i).Item("comboxTableRelationField") & "," & dt.Rows(i).Item("comboxTableTitleField") & " from " & dt.Rows(i).Item("comboxTable") & """) '定义组合框表" & dt.Rows(i).Item("Field") & "" & vbCrLf

                    End If

                End If
            End If
        Next

        ' These lines run inside the generated per-row loop over i. "code" fields look up their
        ' title in the preloaded dt_combox_ table. Other fields pass the table name and the
        ' condition string to Power.getComboxTitle for every row.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True And dt.Rows(i).Item("EditType") = "combox" Then

                If dt.Rows(i).Item("comboxTable") = "code" Then
                    combox_field_type_value += "dt_clone.Rows(i)(""" & dt.Rows(i).Item("Field") & """) = Power.getComboxTitle(dt_combox_" & dt.Rows(i).Item("Field") & ", """ & dt.Rows(i).Item("comboxTableRelationField") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, dt.Rows(i)(""" & dt.Rows(i).Item("Field") & """))" & vbCrLf
                Else
                    combox_field_type_value += "dt_clone.Rows(i)(""" & dt.Rows(i).Item("Field") & """) = Power.getComboxTitle(""" & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, dt.Rows(i)(""" & dt.Rows(i).Item("Field") & """), """ & dt.Rows(i).Item("comboxTabletjField") & """)" & vbCrLf

                End If
            End If
        Next

        Dim seek_text As String
        ' The text-box search code comes from create_seek and fills the {文本框搜索代码} placeholder.
        seek_text = create_seek()

        filed_text = "FormDataGrid.vb"
        ' The template is read from the vb.net folder under the application's startup path using
        ' the system's default ANSI encoding, so the template file must be saved in that encoding.
        sr = New StreamReader(Application.StartupPath & "\vb.net\" & filed_text, System.Text.Encoding.Default)
        st = sr.ReadToEnd()
        sr.Close()
        '列声明
        st = st.Replace("{列声明}", tmp_v1)
        '列创建
        st = st.Replace("{列创建}", tmp_v2)
        '列属性
        st = st.Replace("{列属性}", tmp_v4)
        '列添加
        st = st.Replace("{列添加}", tmp_v3)

        ' The table name, the list file name and the edit file name are substituted into every
        ' occurrence of their placeholders, since String.Replace replaces all matches.
        st = st.Replace("{表名}", dt.TableName)
        st = st.Replace("{文件名}", file_name)
        st = st.Replace("{编辑文件名}", edit_file_name)
        '搜索组合框声明 
        st = st.Replace("{搜索组合框声明}", combox_define)
        '搜索组合框创建
        st = st.Replace("{搜索组合框创建}", combox_add)
        '搜索组合框添加
        st = st.Replace("{搜索组合框添加}", combox_show)
        '搜索组合框属性
        st = st.Replace("{搜索组合框属性}", combox_attr)
        '组合框搜索代码
        st = st.Replace("{组合框搜索代码}", combox_search_code)
        '文本框搜索代码
        st = st.Replace("{文本框搜索代码}", seek_text)
        '日期搜索代码
        st = st.Replace("{日期搜索代码}", date_search_code)
        '组合框数值初始化定义
        st = st.Replace("{组合框初始化}", combox_init)

        '搜索控件事件处理
        st = st.Replace("{搜索控件事件}", search_eventhander)


        '下拉框字段类型
        st = st.Replace("{combox_field_type}", combox_field_type)
        '下拉框字段值
        st = st.Replace("{combox_field_type_value}", combox_field_type_value)
        ' date_search_code is still empty at this point, so the {日期搜索代码} placeholder is replaced
        ' with nothing.
        Return st

    End Function

End Class
