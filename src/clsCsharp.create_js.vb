' Generates, as HTML script text, a client-side JavaScript function saveIt() that validates the
' pub_topic form before it is saved. It walks the rows of dt, and for each row flagged js it emits
' checks chosen by that row's flags and its Type column. A failing check shows an alert built from
' the row's caption, may focus the field, and returns false. When no check fails, the function
' returns true. The emitted code calls isInteger, isDateTime, isMoney, ismail, IsURL, isBank and
' isIdCardNo, and it uses editor objects named eWebEditor_ plus the field name; the script itself
' does not define any of these, so the page must supply them.
Partial Public Class clsCsharp
    ''' <summary>
    ''' Builds the script by concatenating strings in row order. On any exception it shows the stack
    ''' trace and message in a message box and returns Nothing, because the Catch block has no
    ''' Return.
    ''' </summary>
    Public Function CreateJS() As String
        Try
            Dim ret As String = ""
            Dim JS As String = ""
            JS = JS & "<script language=javascript>" & vbCrLf
            JS = JS & "<!--" & vbCrLf
            JS = JS & "function saveIt(){" & vbCrLf
            Dim i As Integer
            ' Row order sets check order. saveIt stops at the first failure, so only the earliest
            ' failing field is reported: if rows A and B are both required and both empty, only
            ' A's alert appears.
            For i = 0 To dt.Rows.Count - 1
                ' Rows without the js flag add nothing. If dt has no rows, or none are flagged,
                ' saveIt simply returns true.
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                        ' Copies the editor's HTML into the form field before the required check
                        ' below, so that check tests what the editor holds.
                        JS += "  document.pub_topic." + dt.Rows(i)("Field") + ".value = eWebEditor_" & dt.Rows(i)("Field") & ".getHTML();" & vbCrLf
                    End If
                    ' The required check comes before the format checks. Every format check below
                    ' is guarded by value!='', so an empty field that is not required passes them
                    ' all.
                    If dt.Rows(i)("jsnull") = True Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value==''){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "不能为空！'); " & vbCrLf
                        ' The emitted script calls focus() only for fields that are neither
                        ' rich-text editors nor combox.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False And dt.Rows(i)("EditType") <> "combox" Then
                            JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        End If
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If

                    ' A wildcard match, so any Type containing int, such as int, bigint, smallint
                    ' or tinyint, gets the integer check.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isInteger(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "数字格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    ' An exact match, unlike the int test: a Type such as smalldatetime gets no
                    ' date check.
                    If dt.Rows(i)("Type") = "datetime" Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isDateTime(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "日期格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isMoney(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "货币格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    ' The flag-driven checks below are independent of Type, so one row can emit
                    ' several checks, each with its own alert.
                    If dt.Rows(i)("jsEmail") = True Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!ismail(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!IsURL(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "网址格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsbank") = True Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isBank(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "银行账号格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsIdCardNo") = True Then
                        JS += "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isIdCardNo(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        JS += "     alert('" & dt.Rows(i)("caption") & "身份证格式不正确！'); " & vbCrLf
                        JS += "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        JS = JS & "     return false; " & vbCrLf
                        JS = JS & "  }" & vbCrLf
                    End If
                End If
            Next
            ' Reached only when no emitted check has returned false.
            JS = JS & "  return true;" & vbCrLf
            JS = JS & "}" & vbCrLf
            JS = JS & "//-->" & vbCrLf
            JS = JS & "</script>" & vbCrLf
            Return JS

        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
End Class
