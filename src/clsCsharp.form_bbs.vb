' Builds ASP.NET page markup for a data-entry form from the rows of the class's dt table, emitting
' two table rows for each field whose FormShow is true. Each row's EditType chooses the markup: a
' text box or editor, a drop-down list, a list box, a radio list, or plain checkboxes. Fixed
' option lists come from "value|text" lines held in the row, and a malformed line raises a desktop
' message box and is then skipped. The result holds neither the form tag nor a submit button, and
' modFlag affects only the checkbox markup.
Option Strict Off
Option Explicit On
Imports System.Web
Imports System.Web.Security
Imports System.Security.Cryptography
Imports System.Web.Mail
Partial Public Class clsCsharp

    '生成form不包括表单，不包括提交按钮
    Public Function createFormBBS(ByVal modFlag As Boolean) As String
        Dim FormHtm As String, i As Integer, li_nullable As Boolean, li_multi As Boolean
        ' li_result collects the markup for every field, while FormHtm holds only the current
        ' field's control markup.
        Dim li_result$ = ""
        li_nullable = False '不能为空
        li_multi = False '多行
        FormHtm = ""
        For i = 0 To dt.Rows.Count - 1
            ' FormHtm is reset for each row, so a shown field whose EditType matches no case still
            ' gets its caption and tip rows, with an empty control cell.
            FormHtm = ""
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString()
                    Case "textbox"
                        Dim lforder_htm$ = ""
                        If dt.Rows(i).Item("multi") = True Then
                            lforder_htm = " TextMode=""MultiLine""  Width=""300px"" Height=""70px"" "
                        End If
                        ' The plain TextBox is the default. The html and htmlEditorMini checks
                        ' below assign rather than append, so they replace it, and with both flags
                        ' set the mini editor wins because it is assigned last.
                        FormHtm = "<asp:TextBox ID=""" & dt.Rows(i).Item("Field") & """ " & lforder_htm & " VALIDATIONGROUP=""add""  runat=""server""></asp:TextBox>" & vbCrLf
                        If dt.Rows(i).Item("html") = True Then
                            FormHtm = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf
                        End If
                        If dt.Rows(i).Item("htmlEditorMini") = True Then
                            FormHtm = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf
                        End If
                        ' Appends a file input, upload and delete buttons and a hidden image.
                        ' Their IDs and handler names are built from Field, so Field "pic" gives
                        ' Button_upload_pic with OnClick Button_upload_pic_Click, and the page
                        ' must define these handlers.
                        If dt.Rows(i).Item("upload") = True Then
                            FormHtm += "<input id=""FileUpload_" & dt.Rows(i).Item("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                            FormHtm += "<asp:Button ID=""Button_upload_" & dt.Rows(i).Item("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i).Item("Field") & "_Click"" Text=""上传图片"" />" & vbCrLf
                            FormHtm += "<asp:Button ID=""Button_delete_" & dt.Rows(i).Item("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i).Item("Field") & "_Click"" Text=""删除图片"" />" & vbCrLf
                            FormHtm += "<br /><asp:Image ID=""Image_" & dt.Rows(i).Item("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                        End If
                        ' Emits the same control IDs and handler names as the upload branch; only
                        ' the button captions differ.
                        If dt.Rows(i).Item("uploadVedio") = True Then
                            FormHtm += "<input id=""FileUpload_" & dt.Rows(i).Item("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                            FormHtm += "<asp:Button ID=""Button_upload_" & dt.Rows(i).Item("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i).Item("Field") & "_Click"" Text=""上传"" />" & vbCrLf
                            FormHtm += "<asp:Button ID=""Button_delete_" & dt.Rows(i).Item("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i).Item("Field") & "_Click"" Text=""删除"" />" & vbCrLf
                            FormHtm += "<br /><asp:Image ID=""Image_" & dt.Rows(i).Item("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                        End If
                    Case "combox"
                        Dim ov As String, oVar As String
                        ' An empty comboxTable means the items come from comboxValue; otherwise
                        ' the drop-down is emitted with no items.
                        If dt.Rows(i).Item("comboxTable") = "" Then
                            FormHtm = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i).Item("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add"">" & vbCrLf
                            Dim temp1$ = Trim(dt.Rows(i).Item("comboxValue"))
                            ' Under Option Strict Off the vbCrLf argument becomes its first
                            ' character, vbCr, so lines split on CR only. For "1|A" CR LF "2|B"
                            ' this gives "1|A" and LF followed by "2|B", which is why the LF is
                            ' stripped below.
                            Dim OptArr() As String = temp1.Split(vbCrLf)
                            For j As Integer = 0 To OptArr.Length - 1
                                ' Requires a pipe after at least one character, so an empty line
                                ' or one such as "|x" goes to the message box instead.
                                If OptArr(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                    OptArr(j) = OptArr(j).Replace(vbCrLf, "")
                                    Dim Optiontmp() As String = OptArr(j).Split("|")
                                    ' Only the first two pipe-separated parts are used, so "1|A|B"
                                    ' yields the value 1 and the text A.
                                    ov = Optiontmp(1)
                                    oVar = Optiontmp(0).Replace(vbLf, "")
                                    FormHtm += "<asp:ListItem Value=""" + oVar + """>" + ov + "</asp:ListItem>" & vbCrLf
                                Else
                                    ' The dialog blocks until it is dismissed; the bad line emits
                                    ' nothing, and the loop goes on with the remaining lines.
                                    System.Windows.Forms.MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                                End If
                            Next
                            FormHtm = FormHtm + "</asp:DropDownList>" & vbCrLf
                        Else
                            FormHtm = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i).Item("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""></asp:DropDownList>" & vbCrLf
                        End If

                    Case "listbox"
                        Dim ov, oVar As String
                        ' An empty listTable means the items come from listValue; otherwise an
                        ' empty ListBox is emitted.
                        If dt.Rows(i).Item("listTable") = "" Then
                            FormHtm = vbCrLf & "<asp:ListBox ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"">" & vbCrLf

                            ' Unlike comboxValue, this value is not trimmed. A trailing line break
                            ' therefore leaves a final piece with no pipe, which raises the
                            ' message box.
                            Dim temp1 As String = dt.Rows(i).Item("listValue")
                            Dim OptArr() As String = temp1.Split(vbCrLf)

                            For j As Integer = 0 To OptArr.Length - 1
                                If OptArr(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                    OptArr(j) = OptArr(j).Replace(vbCrLf, "")
                                    Dim Optiontmp() As String = OptArr(j).Split("|")
                                    ov = Optiontmp(1)
                                    oVar = Optiontmp(0).Replace(vbLf, "")

                                    FormHtm += "<asp:ListItem Value=""" + oVar + """>" + ov + "</asp:ListItem>" & vbCrLf
                                Else
                                    System.Windows.Forms.MessageBox.Show("列表框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                                End If
                            Next
                            FormHtm += "</asp:ListBox>" & vbCrLf
                        Else
                            FormHtm = "<asp:ListBox ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"">" & vbCrLf

                            FormHtm += "</asp:ListBox>" & vbCrLf
                        End If
                    Case "optionbox"
                        Dim ov, oVar As String

                        ' Radio options always come from optionValue, and the items are
                        ' concatenated without line breaks between them.
                        Dim temp1 As String = dt.Rows(i).Item("optionValue")
                        Dim OptArr() As String = temp1.Split(vbCrLf)
                        FormHtm = "<asp:RadioButtonList ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"">" & vbCrLf
                        For j As Integer = 0 To OptArr.GetUpperBound(0)
                            If OptArr(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                OptArr(j) = OptArr(j).Replace(vbCrLf, "")
                                Dim Optiontmp() As String = OptArr(j).Split("|")
                                ov = Optiontmp(1)
                                oVar = Optiontmp(0).Replace(vbLf, "")

                                FormHtm = FormHtm + "<asp:ListItem Value=""" + oVar + """>" + ov + "</asp:ListItem>"
                            Else
                                System.Windows.Forms.MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                            End If
                        Next
                        FormHtm += "</asp:RadioButtonList>" & vbCrLf
                    Case "checkbox"
                        Dim ov As String, oVar As String

                        ' Each option becomes a plain HTML checkbox rather than a server control.
                        ' Every box shares Field as its name, so the checked values are submitted
                        ' together under that one name.
                        Dim temp1 As String = dt.Rows(i).Item("checkValue")
                        Dim OptArr() As String = temp1.Split(vbCrLf)
                        FormHtm = ""
                        For j As Integer = 0 To OptArr.Length - 1
                            If OptArr(j).Replace(vbLf, "").IndexOf("|") > 0 Then
                                OptArr(j) = OptArr(j).Replace(vbCrLf, "")
                                Dim Optiontmp() As String = OptArr(j).Split("|")
                                ov = Optiontmp(1)
                                oVar = Optiontmp(0).Replace(vbLf, "")
                                ' The emitted script splits the stored value of Field on commas
                                ' after removing &nbsp;. It marks this option checked when any
                                ' trimmed part equals its value, so "1, 3" checks options 1 and 3.
                                ' tmpstr is reset for each option, so a match never carries over.
                                If modFlag Then
                                    FormHtm += "<%" & vbCrLf
                                    ' The generated script reads a variable named after the field
                                    ' and uses tmpvar, tmpstr and i as its working variables.
                                    FormHtm += " tmpvar = Split(replace(" & dt.Rows(i).Item("Field") & ",""&nbsp;"",""""), "","")" & vbCrLf
                                    FormHtm += " tmpstr = """"" & vbCrLf
                                    FormHtm += " For i = 0 To UBound(tmpvar)" & vbCrLf
                                    FormHtm += "     If Trim(tmpvar(i)) = """ + oVar + """ Then" & vbCrLf
                                    FormHtm += "        tmpstr="" checked""" & vbCrLf
                                    FormHtm += "        Exit For" & vbCrLf
                                    FormHtm += "     End If" & vbCrLf
                                    FormHtm += " Next" & vbCrLf
                                    FormHtm += "%>" & vbCrLf
                                    ' The checkbox prints tmpstr from the script block just above
                                    ' it, so each option carries its own block and is tested on
                                    ' its own.
                                    FormHtm += "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" + oVar + "' <%=tmpstr%> />" + ov
                                Else
                                    ' Without modFlag no option is emitted pre-checked.
                                    FormHtm += "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" + oVar + "' />" + ov
                                End If
                            Else
                                System.Windows.Forms.MessageBox.Show("多选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                            End If
                        Next
                End Select
                ' The label row shows the caption and a span whose id joins a fixed prefix with
                ' Field, so Field "title" gives lbl_ctl00_ContentPlaceHolder1_title; the span
                ' holds [必填] only when jsnull is true.
                li_result += "<tr><td align='left'><b>" & dt.Rows(i).Item("caption") & ":</b>  </td><td align='left'><span id=""lbl_ctl00_ContentPlaceHolder1_" & dt.Rows(i).Item("Field") & """ class=""lblnormal"">"
                If dt.Rows(i).Item("jsnull") = True Then
                    li_result += "[必填]"
                End If
                li_result += "</span>   </td></tr>" & vbCrLf
                ' The second row puts the control markup on the left and the tip text in grey on
                ' the right.
                li_result += "<tr><td align='left'>" + FormHtm + "  </td><td align='left' valign='top'><font color='#666666'>" & dt.Rows(i).Item("tip") & "</font>   </td></tr>" & vbCrLf
            End If
        Next
        ' Returns an empty string when dt has no rows or when no row has FormShow set to true.
        createFormBBS = li_result

    End Function


End Class
