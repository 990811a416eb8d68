' Generates ASP.NET form markup from the rows of the shared table dt, producing one HTML table row
' for each field whose FormShow flag is set. For each row the EditType column picks a control
' (text box or rich editor, drop-down, list box, radio list or checkbox list), and that row's
' other columns add options such as upload controls and static items. The control markup is built
' in strTemp, then wrapped in innerHTML with the caption, an optional tip and a required-field
' marker. A badly formatted option line shows a message box and is skipped, and generation carries
' on.
Imports System.IO

Partial Public Class clsCsharp

    ''' <summary>
    ''' Returns only the concatenated &lt;tr&gt; rows, with no enclosing table element, or an empty
    ''' string when no row has FormShow set; output order follows the row order of dt.
    ''' </summary>
    Function createForm(ByVal modFlag As Boolean) As String
        Dim str As String : Dim i, j As Integer
        Dim listFlag, LedFlag As Boolean
        Dim strTemp, strShow As String
        Dim checkValue, cab() As String
        Dim innerHTML As String = ""
        LedFlag = False : listFlag = False
        Dim value2(), value1() As String, str1, str0, str2 As String
        strTemp = "" : 

        For i = 0 To dt.Rows.Count() - 1
            ' Reset for every row, so a row whose EditType matches no case still gets its caption
            ' cell but an empty control cell, not the previous row's markup.
            strTemp = ""
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "textbox"
                        strShow = ""
                        If dt.Rows(i)("multi") = True Then
                            strShow = " TextMode=""MultiLine""  Width=""300px"" Height=""70px"" "
                        End If
                        ' This plain TextBox is the default; the html and htmlEditorMini checks
                        ' below replace it rather than append to it.
                        strTemp = "<asp:TextBox ID=""" & dt.Rows(i)("Field") & """ " & strShow & " VALIDATIONGROUP=""add""  runat=""server""></asp:TextBox>" & vbCrLf
                        If dt.Rows(i)("html") = True Then
                            strTemp = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf
                        End If
                        If dt.Rows(i)("htmlEditorMini") = True Then
                            ' Checked after the html flag, so when both flags are set the editor
                            ' with the mini toolbar wins.
                            strTemp = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf
                        End If

                        ' Appended with +=, so the upload controls follow whichever text box or
                        ' editor was chosen above. IDs and handler names come from Field: for
                        ' Field "pic" this emits FileUpload_pic, Button_upload_pic with OnClick
                        ' Button_upload_pic_Click, Button_delete_pic and Image_pic.
                        If dt.Rows(i)("upload") = True Then

                            strTemp += "<input id=""FileUpload_" & dt.Rows(i)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                            strTemp += "<asp:Button ID=""Button_upload_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i)("Field") & "_Click"" Text=""上传图片"" />" & vbCrLf
                            strTemp += "<asp:Button ID=""Button_delete_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i)("Field") & "_Click"" Text=""删除图片"" />" & vbCrLf
                            strTemp += "<br /><asp:Image ID=""Image_" & dt.Rows(i)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                        End If
                        ' Emits the same IDs as the upload branch, with shorter button captions.
                        If dt.Rows(i)("uploadVedio") = True Then

                            strTemp += "<input id=""FileUpload_" & dt.Rows(i)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                            strTemp += "<asp:Button ID=""Button_upload_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i)("Field") & "_Click"" Text=""上传"" />" & vbCrLf
                            strTemp += "<asp:Button ID=""Button_delete_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i)("Field") & "_Click"" Text=""删除"" />" & vbCrLf
                            strTemp += "<br /><asp:Image ID=""Image_" & dt.Rows(i)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                        End If
                    Case "combox"
                        ' An empty comboxTable means items come from comboxValue; otherwise only
                        ' an empty DropDownList is emitted.
                        If dt.Rows(i)("comboxTable") = "" Then
                            strTemp = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add"">" & vbCrLf
                            ' Lines are split on CR alone, so each later piece keeps a leading LF,
                            ' which the checks below strip. For "1|A" & vbCrLf & "2|B" the pieces
                            ' are "1|A" and vbLf & "2|B", giving items Value "1" text "A" and
                            ' Value "2" text "B". Trim drops trailing blank lines first.
                            str0 = Trim(dt.Rows(i)("comboxValue")) : value2 = str0.Split(vbCr)
                            For j = 0 To value2.Length - 1
                                ' The pipe must come after at least one character, so a line
                                ' without a pipe or starting with "|" is rejected.
                                If value2(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                    value2(j) = value2(j).Replace(vbCrLf, "")
                                    ' Only the first two parts are used: "1|A|x" gives Value "1"
                                    ' and text "A".
                                    value1 = value2(j).Split("|") : str1 = value1(1)
                                    str2 = value1(0).Replace(vbLf, "") : strTemp += "<asp:ListItem Value=""" & str2 & """>" & str1 & "</asp:ListItem>" & vbCrLf
                                Else
                                    ' Shown once for each bad line; the control is still generated
                                    ' without that item.
                                    MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next
                            strTemp += "</asp:DropDownList>" & vbCrLf
                        Else
                            strTemp = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""></asp:DropDownList>" & vbCrLf
                        End If
                    Case "listbox"
                        If dt.Rows(i)("listTable") = "" Then
                            strTemp = vbCrLf & "<asp:ListBox ID=""" & dt.Rows(i)("Field") & """ runat=""server"">" & vbCrLf
                            ' Unlike the combox branch there is no Trim, so a trailing line break
                            ' leaves a final piece of only LF, which has no pipe and triggers the
                            ' message.
                            str0 = dt.Rows(i)("listValue") : value2 = str0.Split(vbCr)
                            ' Each line of listValue is turned into an item.
                            For j = 0 To value2.Length - 1
                            If value2(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                value2(j) = value2(j).Replace(vbCrLf, "")
                                value1 = value2(j).Split("|") : str1 = value1(1)
                                str2 = value1(0).Replace(vbLf, "") : strTemp += "<asp:ListItem Value=""" & str2 & """>" & str1 & "</asp:ListItem>" & vbCrLf
                            Else
                                MessageBox.Show("列表框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                            Next
                            strTemp += "</asp:ListBox>" & vbCrLf
                        Else
                            strTemp = "<asp:ListBox ID=""" & dt.Rows(i)("Field") & """ runat=""server"">" & vbCrLf
                            strTemp += "</asp:ListBox>" & vbCrLf
                        End If
                    Case "optionbox"
                        ' Option boxes have no table-backed variant. An empty optionValue splits
                        ' into one empty piece, which triggers the message and yields an empty
                        ' RadioButtonList.
                        checkValue = dt.Rows(i)("optionValue") : cab = checkValue.Split(vbCr)
                        strTemp = "<asp:RadioButtonList ID=""" & dt.Rows(i)("Field") & """ runat=""server"">" & vbCrLf
                        For j = 0 To cab.GetUpperBound(0)
                            If cab(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                cab(j) = cab(j).Replace(vbCrLf, "")
                                value1 = cab(j).Split("|") : str1 = value1(1)
                                ' Items here are joined without line breaks, unlike the other list
                                ' controls.
                                str2 = value1(0).Replace(vbLf, "") : strTemp += "<asp:ListItem Value=""" & str2 & """>" & str1 & "</asp:ListItem>"
                            Else
                                MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Next
                        strTemp += "</asp:RadioButtonList>" & vbCrLf
                    Case "checkbox"
                        strTemp = ""
                        ' Static items are built only when checkValue is non-empty; otherwise
                        ' strTemp stays empty unless checkTable is set.
                        If dt.Rows(i)("checkValue") <> "" Then
                            checkValue = dt.Rows(i)("checkValue") : cab = checkValue.Split(vbCr)
                            strTemp = "<asp:CheckBoxList ID=""" & dt.Rows(i)("Field") & """ runat=""server""  RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                            For j = 0 To cab.Length - 1
                                If cab(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                    cab(j) = cab(j).Replace(vbCrLf, "")
                                    value1 = cab(j).Split("|") : str1 = value1(1)
                                    str2 = value1(0).Replace(vbLf, "") : strTemp += "<asp:ListItem Value=""" & str2 & """>" & str1 & "</asp:ListItem>" & vbCrLf
                                Else
                                    MessageBox.Show("多选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next
                            strTemp += "</asp:CheckBoxList>" & vbCrLf
                        End If
                        ' Assigned rather than appended, so a non-empty checkTable discards any
                        ' static items built above and leaves an empty CheckBoxList.
                        If dt.Rows(i)("checkTable") <> "" Then
                            strTemp = "<asp:CheckBoxList ID=""" & dt.Rows(i)("Field") & """ runat=""server"" RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                            strTemp += "</asp:CheckBoxList>" & vbCrLf
                        End If
                End Select
                
                ' The control cell is left open here so the tip and the required marker can be
                ' added inside it before it is closed below.
                innerHTML += "<tr><td align=right> " & dt.Rows(i)("caption") & ":   </td><td align=left> " & strTemp : 
                If dt.Rows(i)("tip") <> "" Then
                    innerHTML += "&nbsp;<font color='#666666'>" & dt.Rows(i)("tip") & "</font>"
                End If
                ' The jsnull flag adds only a visible marker here; no validator markup is
                ' generated for it.
                If dt.Rows(i)("jsnull") = True Then
                    innerHTML += "&nbsp;<font color='#666666'>[必填]</font>"
                End If
                innerHTML += "   </td></tr>" & vbCrLf
            End If
        Next
        ' An empty string when no row is shown.
        Return innerHTML
    End Function

End Class
