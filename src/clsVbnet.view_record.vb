Imports System.Text
Imports System.IO
Partial Public Class clsVbnet

    ''' <summary>
    ''' Builds the view-record page for the table described by dt, where each row of dt describes
    ''' one field. It reads the page and code-behind text from templates, fills in the table name
    ''' and the generated field code, and writes both files when path is set. It returns the page
    ''' text and the code text joined by a newline.
    ''' </summary>
    Public Function createViewRecord(ByVal view_file As String) As String
        Dim view_cs_all As String = ""
        Dim view_aspx_all As String = ""
        Dim cs_define_field As String = "" '定义变量
        Dim cs_field_get_value As String = "" '获取控件类型值
        Dim cur_file_path As String = "" '模板文件路径
        cs_define_field = ""
        cs_field_get_value = ""

        ' template_type picks the template folder; when it is False the page text comes from the
        ' template_no_other copy.
        If template_type = True Then
            cur_file_path = Application.StartupPath + "\vb.net\list_view.vb"
        Else
            cur_file_path = Application.StartupPath + "\vb.net\template_no_other\list_view.vb"
        End If

        ' Templates are read in the system default ANSI encoding, but output is written in GB2312
        ' further down.
        Dim sr As New System.IO.StreamReader(cur_file_path, System.Text.Encoding.Default)
        view_aspx_all = sr.ReadToEnd
        sr.Close()

        view_aspx_all = view_aspx_all.Replace("{tablename}", dt.TableName)
        ' Both branches name the same file. So when template_type is True, the page text and the
        ' code text start from one identical template.
        If template_type = True Then
            cur_file_path = Application.StartupPath + "\vb.net\list_view.vb"
        Else
            cur_file_path = Application.StartupPath + "\vb.net\list_view.vb"
        End If
        sr = New System.IO.StreamReader(cur_file_path, System.Text.Encoding.Default)
        view_cs_all = sr.ReadToEnd
        sr.Close()
        view_cs_all = view_cs_all.Replace("{tablename}", dt.TableName)

        Dim i As Integer

        ' Each field row with view set to True adds one string declaration. For example, field
        ' "name" yields: dim f_name as string ="".
        cs_define_field = "'生成定义全局变量" + vbNewLine
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("view") = True Then
                cs_define_field += ("dim f_" & dt.Rows(i).Item("field") & " as string ="""" " & vbNewLine)
            End If
        Next

        cs_field_get_value = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("view") = True Then
                ' A "combox" field gets a generated call to power.getComboxTitle with the lookup
                ' table, its relation and title fields, the record's value and the condition
                ' field. Any other edit type simply copies the value to a string. Both forms read
                ' row 0 of the generated page's own dt.
                Select Case dt.Rows(i).Item("EditType").ToString()
                    Case "combox"
                        cs_field_get_value += ("         f_" & dt.Rows(i).Item("field") & " =power.getComboxTitle(""" & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, dt.Rows(0)(""" & dt.Rows(i).Item("field") & """),""" & dt.Rows(i).Item("comboxTabletjField") & """ )" & vbNewLine)
                    Case Else
                        cs_field_get_value += ("         f_" & dt.Rows(i).Item("field") & " = dt.Rows(0)(""" & dt.Rows(i).Item("field") & """).ToString()" & vbNewLine)
                End Select
            End If
        Next
        ' The same two snippets go into both texts, so either template may hold {field_define} and
        ' {field_get_value}.
        view_aspx_all = view_aspx_all.Replace("{field_define}", cs_define_field)
        view_aspx_all = view_aspx_all.Replace("{field_get_value}", cs_field_get_value)
        view_cs_all = view_cs_all.Replace("{field_define}", cs_define_field)
        view_cs_all = view_cs_all.Replace("{field_get_value}", cs_field_get_value)

        Dim view_aspx_all1 As String = ""
        Dim view_cs_all1 As String = ""
        ' With no inner template folder, both texts are wrapped in the outer template
        ' template_view and its ".cs" companion. {table_list} receives the page text and
        ' {table_code} receives the code text.
        If template_type = False Then
            cur_file_path = template_view
            Dim sr1 As New System.IO.StreamReader(cur_file_path, System.Text.Encoding.Default)
            view_aspx_all1 = sr1.ReadToEnd
            sr1.Close()
            Dim sr2 As New System.IO.StreamReader(cur_file_path + ".cs", System.Text.Encoding.Default)
            view_aspx_all1 = view_aspx_all1.Replace("{table_list}", view_aspx_all)
            view_aspx_all1 = view_aspx_all1.Replace("{table_code}", view_cs_all)

            view_cs_all1 = sr2.ReadToEnd
            sr2.Close()
            view_cs_all1 = view_cs_all1.Replace("{table_list}", view_aspx_all)
            view_cs_all1 = view_cs_all1.Replace("{table_code}", view_cs_all)

            Dim view_cs As String = ""
            ' The template's own code-behind name is its file name plus ".cs". For example,
            ' "C:\t\view.aspx" gives "view.aspx.cs". The CodeFile attribute is repointed to
            ' view_file + ".aspx.cs" so the page matches the file written below.
            view_cs = cur_file_path.Substring(cur_file_path.LastIndexOf("\") + 1) + ".cs"
            view_aspx_all1 = view_aspx_all1.Replace("CodeFile=""" + view_cs + """", "CodeFile=""" + view_file + ".aspx.cs" + """")
        End If
        ' Nothing is written when path is empty. Existing files are overwritten (append False).
        If path <> "" Then
            If template_type = True Then
                Dim sw As StreamWriter = New StreamWriter(path + "\" + view_file + ".aspx", False, Encoding.GetEncoding("gb2312"))
                sw.Write(view_aspx_all)
                sw.Close()
                sw = New StreamWriter(path + "\" + view_file + ".aspx.cs", False, Encoding.GetEncoding("gb2312"))
                sw.Write(view_cs_all)
                sw.Close()
            Else
                Dim sw As StreamWriter = New StreamWriter(path + "\" + view_file + ".aspx", False, Encoding.GetEncoding("gb2312"))
                sw.Write(view_aspx_all1)
                sw.Close()
                ' The return value takes the wrapped text only here. With an empty path and
                ' template_type False, the unwrapped inner text is returned.
                view_aspx_all = view_aspx_all1
                sw = New StreamWriter(path + "\" + view_file + ".aspx.cs", False, Encoding.GetEncoding("gb2312"))
                sw.Write(view_cs_all1)
                sw.Close()
                view_cs_all = view_cs_all1
            End If
        End If
        Return view_aspx_all + vbNewLine + view_cs_all

    End Function

    ''' <summary>
    ''' Colours each marked section of the generated code in the RichTextBox. Every section passes
    ''' its start marker, end marker and colour to power.SeekColorIt, so these strings must match
    ''' the comment markers emitted by the templates exactly.
    ''' </summary>
    Public Sub colorCode(ByVal code As RichTextBox)
        power.SeekColorIt("'--下面是定义变量start--", "'--下面是定义变量end--", Color.Red, code)
        power.SeekColorIt("'--下面是从表中获取值的语句start--", "'--下面是从表中获取值的语句end--", Color.Blue, code)
        power.SeekColorIt("'--下面是requst语句start--", "'--下面是requst语句end--", Color.DarkGreen, code)
        power.SeekColorIt("'--下面是insert语句start--", "'--下面是insert语句end--", Color.DarkBlue, code)
        power.SeekColorIt("'--下面是update语句start--", "'--下面是update语句end--", Color.DarkOrange, code)
        power.SeekColorIt("'--下面是生成delete语句start--", "'--下面是生成delete语句end--", Color.DarkSeaGreen, code)
        power.SeekColorIt("'--下面是生成从表格中取得记录start--", "'--下面是生成从表格中取得记录end--", Color.DarkSalmon, code)
        power.SeekColorIt("'--下面是生成清空控件语句start--", "'--下面是生成清空控件语句end--", Color.DarkSlateGray, code)
        power.SeekColorIt("'--下面是生成从表中读取值并赋给控件语句start--", "'--下面是生成从表中读取值并赋给控件语句end--", Color.DarkRed, code)
    End Sub
End Class
