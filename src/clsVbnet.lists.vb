' Generates the source of a list form for the table held in dt by filling two text templates, a
' designer file and a code file, with code fragments built from dt's rows. Each row of dt
' describes one field through columns such as Field, caption, Type, dataListShow, seekby, EditType
' and the combox settings. Several passes over those rows build grid-column declarations,
' combo-box search controls with their filter code, and display-value conversions. The same
' fragments go into both templates; when path is set, the results are written there with a copied
' resx file, and both texts are returned.
Imports System.Text
Imports System.IO
Imports System.Web
Partial Public Class clsVbnet

    ''' <summary>
    ''' file_name and edit_file_name are only substituted into placeholders. The return value is the
    ''' filled designer text, a CRLF, then the filled code text, whether or not anything is written
    ''' to disk.
    ''' </summary>
    Public Function createLists(ByVal file_name As String, ByVal edit_file_name As String) As String
        Dim hd As String  '列头声明
        Dim hc As String  '列添加
        Dim hp As String  '列属性
        Dim cl As String  '创建代码
        Dim dr As Integer
        Dim sr As System.IO.StreamReader
        Dim template_file As String
        Dim content As String
        Dim content_nouse As String
        Dim order_by_name As String
        order_by_name = "" '默认排序名
        ' The list sorts on the first field whose orderby flag is set.
        For dr = 0 To dt.Rows.Count() - 1
            If dt.Rows(dr).Item("orderby") = True Then
                order_by_name = dt.Rows(dr).Item("Field")
                Exit For
            End If
        Next
        hd = ""
        hc = ""
        hp = ""
        cl = ""

        If template_type Then
            template_file = Application.StartupPath & "\vb.net\template_no_other\lists.Designer.vb"
        Else
            template_file = Application.StartupPath & "\vb.net\template_no_other\lists.Designer.vb"
        End If

        ' Templates are read with the system default code page but written later as gb2312, so
        ' template text outside both encodings may not survive the round trip.
        sr = New System.IO.StreamReader(template_file, System.Text.Encoding.Default)
        content = sr.ReadToEnd
        sr.Close()
        content = content.Replace("{tablename}", dt.TableName)
        ' FindKey(dt)(0) takes the first element of whatever FindKey returns as the primary key
        ' name, so dt must yield at least one key or this indexing throws.
        content = content.Replace("{primaryKey}", FindKey(dt)(0))
        If template_type Then
            template_file = Application.StartupPath & "\vb.net\template_no_other\lists.vb"
        Else
            template_file = Application.StartupPath & "\vb.net\template_no_other\lists.vb"
        End If
        sr = New System.IO.StreamReader(template_file, System.Text.Encoding.Default)
        content_nouse = sr.ReadToEnd
        sr.Close()
        content_nouse = content_nouse.Replace("{tablename}", dt.TableName)
        content_nouse = content_nouse.Replace("{primaryKey}", FindKey(dt)(0))
        ' With no sort field the user is warned, but generation continues and {orderby} becomes
        ' empty. Otherwise, for a sort field named id, it becomes " order by id desc", always
        ' descending.
        If order_by_name = "" Then
            MessageBox.Show(dt.TableName & "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            content = content.Replace("{orderby}", "")
            content_nouse = content_nouse.Replace("{orderby}", "")
        Else
            content = content.Replace("{orderby}", " order by " & order_by_name & " desc")
            content_nouse = content_nouse.Replace("{orderby}", " order by " & order_by_name & " desc")
        End If
        '列表数据填充
        cl = ""
        hd = ""
        hp = ""
        hc = ""
        ' Only rows with dataListShow set get a grid column. Each such field X yields a dgc_X
        ' declaration, a creation line, a property block with the caption as header and X as the
        ' mapping name, and an entry in the comma list hc.
        For dr = 0 To dt.Rows.Count() - 1
            '列头声明
            If dt.Rows(dr).Item("dataListShow") = True Then
                hd += "    Friend WithEvents dgc_" & dt.Rows(dr).Item("Field") & " As System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                cl += "        Me.dgc_" & dt.Rows(dr).Item("Field") & " = New System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                hp += "        '" & vbCrLf
                hp += "        'dgc_" & dt.Rows(dr).Item("Field") & vbCrLf
                hp += "        '" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".Format = """"" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".FormatInfo = Nothing" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".HeaderText = """ & dt.Rows(dr).Item("caption") & """" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".MappingName = """ & dt.Rows(dr).Item("Field") & """" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".ReadOnly = True" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".Width = 75" & vbCrLf
                hp += "        Me.dgc_" & dt.Rows(dr).Item("Field") & ".NullText = """""
                hc += "Me.dgc_" & dt.Rows(dr).Item("Field") & ","
            End If
        Next
        ' Removes the trailing comma, e.g. "Me.dgc_a,Me.dgc_b," becomes "Me.dgc_a,Me.dgc_b". The
        ' empty check matters because Substring with length -1 would throw when no column is
        ' shown.
        If hc <> "" Then hc = hc.Substring(0, hc.Length - 1)
        Dim combox_sh As String
        Dim combox_dm As String
        Dim combox_init As String
        Dim seek_panel_hp As String
        Dim seek_control_hd As String
        Dim seek_control_hc As String
        Dim seek_init_chose As String
        Dim seek_event As String
        seek_event = ""
        seek_init_chose = ""
        seek_control_hc = ""
        seek_control_hd = ""
        seek_panel_hp = ""
        combox_sh = ""
        combox_init = ""
        ' rl and rt are the x and y of the next search combo box. Each combo advances rl by 120,
        ' and passing 600 starts a new row 30 lower. Traced from 10,45: the combos land at x 10,
        ' 130, 250, 370 and 490, rl then reaches 610, so the sixth sits at (10,75).
        Dim rl As Integer = 10
        Dim rt As Integer = 45
        Dim heap As Integer
        For heap = 0 To dt.Rows.Count() - 1
            '组合框声明
            If dt.Rows(heap).Item("seekby") = True And dt.Rows(heap).Item("EditType") = "combox" Then
                ' Only fields that are both seekby and edited as combox become search controls,
                ' and the control is named exactly after the field, so field names must be valid
                ' VB identifiers.
                seek_control_hd += "Friend WithEvents " & dt.Rows(heap).Item("field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                seek_control_hc += "Me." & dt.Rows(heap).Item("field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                seek_panel_hp += "Me.Panel1.Controls.Add(Me." & dt.Rows(heap).Item("field") & ")" & vbCrLf
                seek_init_chose += "'" & vbCrLf
                seek_init_chose += "'" & dt.Rows(heap).Item("field") & "" & vbCrLf
                seek_init_chose += "'" & vbCrLf
                seek_init_chose += "Me." & dt.Rows(heap).Item("field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf
                seek_init_chose += "Me." & dt.Rows(heap).Item("field") & ".Location = New System.Drawing.Point(" & rl & ", " & rt & ")" & vbCrLf
                seek_init_chose += "Me." & dt.Rows(heap).Item("field") & ".Name = """ & dt.Rows(heap).Item("field") & """" & vbCrLf
                seek_init_chose += "Me." & dt.Rows(heap).Item("field") & ".Size = New System.Drawing.Size(110, 23)" & vbCrLf
                seek_init_chose += "Me." & dt.Rows(heap).Item("field") & ".TabIndex = 19" & vbCrLf
                combox_sh += "if not isdbnull(" & dt.Rows(heap).Item("field") & ".SelectedValue) then" & vbCrLf
                ' Text-like SQL types get quoted filter values. For a varchar field dept, the
                ' generated line is tj+=" and dept='" & dept.SelectedValue & "'", while an int
                ' field omits the quotes. A DBNull selection adds no condition.
                If dt.Rows(heap).Item("Type") Like "*char*" Or dt.Rows(heap).Item("Type") Like "*text*" Then
                    combox_sh += " tj+="" and " & dt.Rows(heap).Item("field") & "='"" & " & dt.Rows(heap).Item("field") & ".SelectedValue" & " & ""'""" & vbCrLf
                Else
                    combox_sh += " tj+="" and " & dt.Rows(heap).Item("field") & "="" & " & dt.Rows(heap).Item("field") & ".SelectedValue" & vbCrLf
                End If
                combox_sh += "end if" & vbCrLf
                ' The generated call passes the row's comboxTable, title, relation, condition and
                ' order-by field names as string literals, plus the caption wrapped in "--" as the
                ' combo's prompt text.
                combox_init += "Power.initCombox(" & dt.Rows(heap).Item("Field") & ", """ & dt.Rows(heap).Item("comboxTable") & """, """ & dt.Rows(heap).Item("comboxTableTitleField") & """, """ & dt.Rows(heap).Item("comboxTableRelationField") & """,""" & dt.Rows(heap).Item("comboxTabletjField") & """,""" & dt.Rows(heap).Item("comboxTableOrderbyField") & """,""--" & dt.Rows(heap).Item("caption") & "--"")" & vbCrLf
                rl = rl + 120
                If rl > 600 Then
                    rl = 10
                    rt = rt + 30
                End If
                ' Every search combo gets a handler that calls data_refresh only while init is
                ' true in the generated form, so changing a selection re-queries the list.
                seek_event += "Private Sub " & dt.Rows(heap).Item("Field") & "_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(heap).Item("Field") & ".SelectedValueChanged" & vbCrLf
                seek_event += "    If init Then data_refresh()" & vbCrLf
                seek_event += "End Sub" & vbCrLf & vbCrLf
            End If
        Next

        Dim combox_field_type As String
        Dim combox_field_type_value As String
        combox_field_type = ""
        combox_field_type_value = ""
        For dr = 0 To dt.Rows.Count() - 1
            '绑定类型
            If dt.Rows(dr).Item("dataListShow") = True And dt.Rows(dr).Item("EditType") = "combox" Then
                combox_field_type += "dt_clone.Columns(""" & dt.Rows(dr).Item("Field") & """).DataType = System.Type.GetType(""System.String"")" & vbCrLf
                combox_field_type_value += "dt_clone.Rows(i)(""" & dt.Rows(dr).Item("Field") & """) = Power.getComboxTitle(""" & dt.Rows(dr).Item("comboxTable") & """, """ & dt.Rows(dr).Item("comboxTableRelationField") & """, """ & dt.Rows(dr).Item("comboxTableTitleField") & """, dt.Rows(i)(""" & dt.Rows(dr).Item("Field") & """), """ & dt.Rows(dr).Item("comboxTabletjField") & """)" & vbCrLf
            End If
        Next
        ' create_seek builds the text-box search code. The date search placeholder, by contrast,
        ' is always replaced with an empty string.
        Dim seek_str As String = create_seek()
        content = content.Replace("{列声明}", hd)
        content = content.Replace("{列创建}", cl)
        content = content.Replace("{列属性}", hp)
        content = content.Replace("{列添加}", hc)
        content = content.Replace("{表名}", dt.TableName)
        content = content.Replace("{文件名}", file_name)
        content = content.Replace("{编辑文件名}", edit_file_name)
        content = content.Replace("{搜索组合框声明}", seek_control_hd)
        content = content.Replace("{搜索组合框创建}", seek_control_hc)
        content = content.Replace("{搜索组合框添加}", seek_panel_hp)
        content = content.Replace("{搜索组合框属性}", seek_init_chose)
        content = content.Replace("{组合框搜索代码}", combox_sh)
        content = content.Replace("{文本框搜索代码}", seek_str)
        content = content.Replace("{日期搜索代码}", "")
        content = content.Replace("{组合框初始化}", combox_init)
        content = content.Replace("{搜索控件事件}", seek_event)
        content = content.Replace("{combox_field_type}", combox_field_type)
        content = content.Replace("{combox_field_type_value}", combox_field_type_value)

        ' The code template receives exactly the same substitutions as the designer template, so
        ' any placeholder may appear in either file.
        content_nouse = content_nouse.Replace("{列声明}", hd)
        content_nouse = content_nouse.Replace("{列创建}", cl)
        content_nouse = content_nouse.Replace("{列属性}", hp)
        content_nouse = content_nouse.Replace("{列添加}", hc)
        content_nouse = content_nouse.Replace("{表名}", dt.TableName)
        content_nouse = content_nouse.Replace("{文件名}", file_name)
        content_nouse = content_nouse.Replace("{编辑文件名}", edit_file_name)
        content_nouse = content_nouse.Replace("{搜索组合框声明}", seek_control_hd)
        content_nouse = content_nouse.Replace("{搜索组合框创建}", seek_control_hc)
        content_nouse = content_nouse.Replace("{搜索组合框添加}", seek_panel_hp)
        content_nouse = content_nouse.Replace("{搜索组合框属性}", seek_init_chose)
        content_nouse = content_nouse.Replace("{组合框搜索代码}", combox_sh)
        content_nouse = content_nouse.Replace("{文本框搜索代码}", seek_str)
        content_nouse = content_nouse.Replace("{日期搜索代码}", "")
        content_nouse = content_nouse.Replace("{组合框初始化}", combox_init)
        content_nouse = content_nouse.Replace("{搜索控件事件}", seek_event)
        content_nouse = content_nouse.Replace("{combox_field_type}", combox_field_type)
        content_nouse = content_nouse.Replace("{combox_field_type_value}", combox_field_type_value)

        ' Files are written only when path is non-empty. Both outputs are named after the table
        ' plus "s", and the copied resx overwrites any existing file of that name.
        If path <> "" Then
            Dim return_filename As String = path & "\" & dt.TableName & "s.Designer.vb"
            Dim sw As New System.IO.StreamWriter(return_filename, False, System.Text.Encoding.GetEncoding("gb2312"))
            sw.Write(content)
            sw.Close()
            return_filename = path & "\" & dt.TableName & "s.vb"
            sw = New System.IO.StreamWriter(return_filename, False, System.Text.Encoding.GetEncoding("gb2312"))
            sw.Write(content_nouse)
            sw.Close()
            File.Copy(Application.StartupPath & "\vb.net\template_no_other\list_add.resx", path & "\" & dt.TableName & "s.resx", True)
        End If

        Return content + vbCrLf + content_nouse
    End Function


End Class
