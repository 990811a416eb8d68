' Turns a DataTable of per-field settings into fragments of ASP page source. Each row of dt
' describes one form field through its Field, caption and Type columns and flag columns such as
' seekby, orderby, js and the validation switches. getSeekby and getOrderby read those flags to
' build the search dropdown options and pick the sort field. CreateJS emits a client-side saveIt
' function that checks the pub_topic form. dt must be filled before any method is called, because
' each one reads its rows directly.
Imports System.Data
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Partial Public Class clsAsp

    ''' <summary>
    ''' Each row holds one field's settings, and every method here loops over these rows in order.
    ''' </summary>
    Public dt As DataTable                    '数据表格
    Public databaseType As String  '数据库的类型
    Public goUrl As Boolean        '操作完成后是否跳转
    Public path As String = ""   '路径后缀，可能是/或者\\ ，看user的需要了。
    '模板文件
    Public template_admin_list As String    '本表管理列表模板
    Public template_list As String          '本表列表
    Public template_view As String          '本表显示文件
    Public template_add As String           '添加、修改文件
    Public template_type As Boolean = True  '数据传送方法Form或者Url地址


    '获取关键词查询方式select
    Public Function getSeekby() As String
        Dim tmpStr As String = ""
        Dim i As Integer
        ' Rows whose seekby flag is false are skipped, and an empty table gives an empty string.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("seekby") = True Then
                ' Field "title" with caption "Title" gives <option value='title' <% if
                ' seekby="title" then response.write " selected"%>>Title</option> and a CR LF, so
                ' the generated page marks the option selected when its seekby variable equals the
                ' field name.
                tmpStr += "              <option value='" & dt.Rows(i)("Field") & "' <% if seekby=""" _
                    & dt.Rows(i)("Field") & """ then response.write "" selected""%>>" & dt.Rows(i)("caption") & "</option>" & Chr(13) & Chr(10)

            End If
        Next
        Return tmpStr
    End Function
    '获取排序字段列
    Public Function getOrderby() As String
        Dim str As String = ""
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' Only the first row flagged orderby is used, and later flagged rows are ignored.
            If dt.Rows(i)("orderby") = True Then
                str = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        ' Empty when no row is flagged orderby.
        Return str
    End Function

    ' 生成js验证
    Public Function CreateJS() As String
        ' Stays Nothing if building fails, after the error box has been shown, so callers get
        ' Nothing instead of an exception.
        CreateJS = Nothing
        Try
            Dim i As Integer, rowstr_ As String = ""
            Dim tmpjs As String = ""
            tmpjs += "<script language=javascript>" & vbCrLf
            tmpjs += "<!--" & vbCrLf
            tmpjs += "function saveIt(){" & vbCrLf
            ' Checks run in row order, and within a row in the order below. The generated function
            ' returns false at the first failing check, so the user sees one alert at a time.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then

                    ' For rich-text fields the editor content is copied into the form field first,
                    ' so the empty check below reads the editor's HTML.
                    If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                        tmpjs += "  document.pub_topic." + dt.Rows(i)("Field") + ".value = eWebEditor_" & dt.Rows(i)("Field") & ".getHTML();" & vbCrLf

                    End If
                    '输入文本验证

                    If dt.Rows(i)("jsnull") = True Then        '非空
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value==''){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "不能为空！'); " & vbCrLf
                        ' Focus is skipped for editor and combox fields, which have no plain text
                        ' box to take it.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False And dt.Rows(i)("EditType") <> "combox" Then
                            tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        End If
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf
                    End If

                    ' The pattern matches any type name that contains "int", such as int, smallint
                    ' or bigint.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        ' Format checks apply only to non-empty values, so an optional field may
                        ' be left blank, and blank values are caught only by the jsnull check
                        ' above.
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isInteger(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "数字格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf
                    End If
                    ' datetime and money must match the type name exactly, unlike the int pattern
                    ' above.
                    If dt.Rows(i)("Type") = "datetime" Then

                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isDateTime(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "日期格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isMoney(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "货币格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf
                    End If

                    ' isInteger, isDateTime, isMoney, ismail, IsURL, isBank and isIdCardNo are not
                    ' defined in this script, so the page that includes it must provide them.
                    If dt.Rows(i)("jsEmail") = True Then        '邮件地址 
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!ismail(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!IsURL(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "网址格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf

                    End If
                    If dt.Rows(i)("jsbank") = True Then
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isBank(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "银行账号格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf

                    End If

                    If dt.Rows(i)("jsIdCardNo") = True Then
                        tmpjs += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isIdCardNo(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        tmpjs += "     alert('" & dt.Rows(i)("caption") & "身份证格式不正确！'); " & vbCrLf
                        tmpjs += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        tmpjs += "     return false; " & vbCrLf
                        tmpjs += "  }" & vbCrLf

                    End If
                End If
            Next
            ' Reached only when every generated check passes, which lets the form submit.
            tmpjs += "  return true;" & vbCrLf
            tmpjs += "}" & vbCrLf
            tmpjs += "//-->" & vbCrLf
            tmpjs += "</script>" & vbCrLf

            CreateJS = tmpjs
        Catch ex As Exception
            ' The error is reported in a Windows Forms message box showing the stack trace and
            ' message, and the function then returns Nothing.
            MessageBox.Show(ex.StackTrace & vbCrLf & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

End Class
