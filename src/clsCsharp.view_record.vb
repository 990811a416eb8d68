' Generates an ASP.NET view page, an .aspx markup file plus its .aspx.cs code file, from the field
' rows of the class-level table dt. It also holds helpers that preset field flags in a schema
' DataSet and color generated code in a RichTextBox. createViewRecord reads template files from
' the application's C#-asp.net folder and fills their placeholders with text built from the rows
' marked for viewing. It can then wrap that result in the page template named by template_view and
' write both files under path. It relies on class state set elsewhere (dt, template_type,
' template_view, path), and dsInit writes the EditType column that createViewRecord branches on.
Imports System.IO
Imports CodeFactory

Imports System.Data.SqlTypes

Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports ICSharpCode.TextEditor

Partial Public Class clsCsharp

    ''生成查看页面
    Public Function createViewRecord(ByVal view_file As String) As String
        ' view_file is the base name of the output files; the return value is the markup text, a
        ' line break, then the code-behind text.
        Dim fieldDefine As String '定义字段
        Dim fieldGetValue As String '取出数据字段
        Dim fileName, fieldName As String
        Dim fields As String()
        Dim startPos As Integer
        Dim field_name As String()
        Dim field_size As Integer()
        Dim field_default As String()
        Dim i, state, num As Integer, str, newstr As String
        Dim field_type As String, field_value, add_filename As String

        '生成查看页面
        Dim sr As StreamReader, sr2 As StreamReader, sw As StreamWriter, view_content As String = ""
        Dim listFileAspx As String, sourceListFileAspx As String, sourceListFileAspx2 As String
        Dim srTemplateFile As StreamReader, srTemplateFile2 As StreamReader, srListFileAspx As StreamReader, srListFileAspx2 As StreamReader
        ' True selects the full stand-alone template; False selects the template_no_other
        ' fragment, which is wrapped in template_view further down.
        If template_type = True Then
            listFileAspx = Application.StartupPath + "\C#-asp.net\list_view.aspx"
        Else
            listFileAspx = Application.StartupPath + "\C#-asp.net\template_no_other\list_view.aspx"
        End If
        '打开源文件列表
        srListFileAspx = New StreamReader(listFileAspx, System.Text.Encoding.Default)
        ' Templates are read in the system ANSI code page (Encoding.Default), while the generated
        ' files are written as gb2312.
        sourceListFileAspx = srListFileAspx.ReadToEnd
        srListFileAspx.Close()
        '用表来代入到模板文件
        sourceListFileAspx = sourceListFileAspx.Replace("{tablename}", dt.TableName)

        ' The code-behind template is chosen by the same flag, so both halves always come from the
        ' same folder.
        If template_type = True Then
            listFileAspx = Application.StartupPath + "\C#-asp.net\list_view.aspx.cs"
        Else
            listFileAspx = Application.StartupPath + "\C#-asp.net\template_no_other\list_view.aspx.cs"
        End If
        '打开原文件列表
        srListFileAspx2 = New StreamReader(listFileAspx, System.Text.Encoding.Default)
        sourceListFileAspx2 = srListFileAspx2.ReadToEnd
        srListFileAspx2.Close()
        '用表来代入到模板文件
        sourceListFileAspx2 = sourceListFileAspx2.Replace("{tablename}", dt.TableName)


        '生成定义头
        fieldDefine = ""
        ' The header is itself a C# comment in the output. For table news with viewed field title,
        ' the loop adds the line public string news_title=""; so each viewed field gets a
        ' page-level string.
        fieldDefine = fieldDefine & "//生成定义全局变量" & vbCrLf
        For num = 0 To dt.Rows.Count - 1
            If dt.Rows(num).Item("view") = True Then
                fieldDefine = fieldDefine & "public string " & dt.TableName & "_" & dt.Rows(num).Item("field") & "=""""" & ";" & vbCrLf
            End If
        Next

        '生成取值语句
        fieldGetValue = ""
        ' The generated statements read row 0 of a DataTable called dt in the produced page. That
        ' is the page's dt, not this class's dt. For news.title the plain branch emits news_title
        ' = dt.Rows[0]["title"].ToString(); while combox fields call cls_db.getComboxTitle with
        ' the lookup table, relation field, title field, the raw value and comboxTabletjField.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("view") = True Then
                Dim EditType As String
                EditType = dt.Rows(i)("EditType").ToString
                If EditType = "combox" Then '如果下拉菜单
                    fieldGetValue = fieldGetValue & "         " & dt.TableName & "_" & dt.Rows(i).Item("field") & " =cls_db.getComboxTitle(""" & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & _
            """, dt.Rows[0][""" & _
             dt.Rows(i).Item("field") & _
             """],""" & _
                     dt.Rows(i).Item("comboxTabletjField") & _
            """ );" & vbCrLf
                Else
                    fieldGetValue = fieldGetValue & "         " & dt.TableName & "_" & dt.Rows(i).Item("field") & " = dt.Rows[0][""" & _
                 dt.Rows(i).Item("field") & """].ToString();" & vbCrLf
                End If

            End If
        Next

        '生成表结构 
        view_content = ""
        ' Builds one HTML row per viewed field, with the caption on the left and a <%= %> echo of
        ' the variable declared above on the right. Both branches emit the same cells.
        view_content = view_content & "<table width='90%' border='0' align='center' cellpadding='2' cellspacing='1' bgcolor='#CCCCCC' >" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("view") = True Then
                Dim EditType As String
                EditType = dt.Rows(i)("EditType").ToString
                If EditType = "combox" Then '如果下拉菜单
                    view_content = view_content & " <tr><td width='10%' align='right' valign='top' bgcolor='#EAEAEA'>   " & dt.Rows(i).Item("caption") & ":  </td><td align='left' valign='top' bgcolor='#FFFFFF'>  <%=" & dt.TableName & "_" & dt.Rows(i).Item("field") & "%>   </td></tr>" & vbCrLf
                Else
                    view_content = view_content & "<tr><td width='10%' align='right' valign='top' bgcolor='#EAEAEA'>  " & dt.Rows(i).Item("caption") & ":  </td><td align='left' valign='top' bgcolor='#FFFFFF'>  <%=" & dt.TableName & "_" & dt.Rows(i).Item("field") & "%>   </td></tr>" & vbCrLf
                End If
            End If

        Next
        view_content = view_content & "</table>" & vbCrLf


        '用表来代入到模板文件
        sourceListFileAspx = sourceListFileAspx.Replace("{field_define}", fieldDefine)
        sourceListFileAspx = sourceListFileAspx.Replace("{field_get_value}", fieldGetValue)
        sourceListFileAspx = sourceListFileAspx.Replace("{table_value}", view_content)

        '用表来代入到模板文件
        sourceListFileAspx2 = sourceListFileAspx2.Replace("{field_define}", fieldDefine)
        sourceListFileAspx2 = sourceListFileAspx2.Replace("{field_get_value}", fieldGetValue)
        sourceListFileAspx2 = sourceListFileAspx2.Replace("{table_value}", view_content)


        '模板定向到另一页面模板
        Dim tempTemplateFile As String = ""
        Dim tempTemplateFile2 As String = ""
        ' The fragment pair is embedded into template_view and into the file with the same name
        ' plus .cs. {table_list} receives the markup and {table_code} the code, so that .cs file
        ' must exist beside the template.
        If template_type = False Then
            listFileAspx = template_view


            srTemplateFile2 = New StreamReader(listFileAspx, System.Text.Encoding.Default)
            tempTemplateFile2 = srTemplateFile2.ReadToEnd
            srTemplateFile2.Close()
            srTemplateFile = New StreamReader(listFileAspx + ".cs", System.Text.Encoding.Default)
            tempTemplateFile2 = tempTemplateFile2.Replace("{table_list}", sourceListFileAspx)
            tempTemplateFile2 = tempTemplateFile2.Replace("{table_code}", sourceListFileAspx2)

            tempTemplateFile = srTemplateFile.ReadToEnd
            srTemplateFile.Close()
            tempTemplateFile = tempTemplateFile.Replace("{table_list}", sourceListFileAspx)
            tempTemplateFile = tempTemplateFile.Replace("{table_code}", sourceListFileAspx2)

            Dim templateNameCodeFile As String
            ' For template_view C:\t\page.aspx this gives page.aspx.cs, and the page's
            ' CodeFile="page.aspx.cs" becomes CodeFile="<view_file>.aspx.cs" so it points at the
            ' file written below.
            templateNameCodeFile = listFileAspx.Substring(listFileAspx.LastIndexOf("\") + 1) + ".cs"
            tempTemplateFile2 = tempTemplateFile2.Replace("CodeFile=""" + templateNameCodeFile + """", "CodeFile=""" + view_file + ".aspx.cs""")
        End If


        ' With an empty path nothing is written and the return holds the filled fragments. That
        ' holds even when template_type is False, so the wrapped page is not returned in that
        ' case.
        If path <> "" Then


            '写文件
            If template_type = True Then
                ' False means existing files with the same name are overwritten, not appended to.
                sw = New StreamWriter(path & "\" & view_file + ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(sourceListFileAspx)
                sw.Close()
                sw = New StreamWriter(path & "\" & view_file + ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(sourceListFileAspx2)
                sw.Close()
            Else

                sw = New StreamWriter(path & "\" & view_file + ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(tempTemplateFile2)
                sw.Close()
                ' Reassigned so the returned text matches what was written to disk.
                sourceListFileAspx = tempTemplateFile2

                sw = New StreamWriter(path & "\" & view_file + ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(tempTemplateFile)
                sw.Close()
                sourceListFileAspx2 = tempTemplateFile
            End If
        End If

        Return sourceListFileAspx & vbCrLf & sourceListFileAspx2
    End Function


    ''' <summary>
    ''' Returns createInsert's text unchanged; the accumulator only prefixes an empty string.
    ''' </summary>
    Public Function createOftenUseCode() As String
        Dim code As String
        code = ""
        code = code & createInsert()

        Return code
    End Function


    '表单初始
    Public Function dsInit(ByVal ds As DataSet) As DataSet
        ' Edits the rows of the passed DataSet in place and returns that same instance.
        Dim i, j As Integer
        For i = 0 To ds.Tables.Count - 1
            ' Tables named Tables or DataSet are skipped. GoTo 1 jumps to the label just before
            ' the outer Next, acting as a continue.
            If ds.Tables(i).TableName = "Tables" Or ds.Tables(i).TableName = "DataSet" Then
                GoTo 1
            End If
            For j = 0 To ds.Tables(i).Rows.Count - 1
                '如果是日期,默认为日期选择控件
                If ds.Tables(i).Rows(j).Item("Type") = "datetime" Then
                    ' This test is exact-case, unlike the text test below, which lowercases the
                    ' Type value first so TEXT and Text also match.
                    ds.Tables(i).Rows(j).Item("EditType") = "datetimepicker"
                End If
                '如果是text类
                Select Case LCase(ds.Tables(i).Rows(j).Item("Type"))
                    ' Text-type columns get the multi flag set to True.
                    Case "text"
                        ds.Tables(i).Rows(j).Item("multi") = True
                End Select


                '入库不可设置为自动增长的字段
                If ds.Tables(i).Rows(j).Item("Key") = "PRI" Then
                    ' Rows whose Key is PRI are excluded from the add and edit forms, from both js
                    ' flags and from FormShow.
                    ds.Tables(i).Rows(j).Item("add") = False
                    ds.Tables(i).Rows(j).Item("edit") = False
                    ds.Tables(i).Rows(j).Item("js") = False
                    ds.Tables(i).Rows(j).Item("jsnull") = False
                    ds.Tables(i).Rows(j).Item("FormShow") = False
                End If
            Next
1:
        Next

        Return ds
    End Function


    '颜色化代码
    Public Sub colorCode(ByVal code As System.Windows.Forms.RichTextBox)
        '颜色化代码
        SeekColorIt("<script", "</script>", Color.DarkRed, code)
        ' Each call passes an opening marker, a closing marker and a color. The script tag is
        ' listed in several spellings as separate calls, since case variants are given one by one.
        SeekColorIt("<SCRIPT", "</script>", Color.DarkRed, code)
        SeekColorIt("<script language=javascript>", "</script>", Color.DarkRed, code)
        SeekColorIt("<SCRIPT LANGUAGE=""JavaScript"">", "</SCRIPT>", Color.DarkRed, code)
        SeekColorIt("onClick=""", ";""", Color.DarkRed, code)
        SeekColorIt("<%", "%>", Color.Red, code)
        SeekColorIt("//--下面是定义变量start--", "//--下面是定义变量end--", Color.Red, code)


        '颜色化html注解
        SeekColorWord("<!--", Color.DarkGray, code)
        ' Comment markers are passed as single words rather than as a start and end pair, so each
        ' marker is colored on its own.
        SeekColorWord("-->", Color.DarkGray, code)
        SeekColorWord("//-->", Color.DarkGray, code)

        'html图片,文件
        SeekColorWord("#include file=", Color.Red, code)


        '颜色化单行注解
        SeekColorRow("'''", Color.Gray, code)


    End Sub

End Class
