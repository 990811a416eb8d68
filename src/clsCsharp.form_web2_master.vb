' Generates an ASP.NET add/edit page pair, the .aspx markup and its .aspx.cs code, for a
' master-page layout, driven by field settings read from the rows of dt. createFormWeb2master
' loads two template files and fills the placeholders {form}, {check_js} and {change_js} with
' markup and JavaScript it builds row by row. The remaining placeholders are filled from other
' methods of the partial class. When template_type is False, the expanded pair is also wrapped in
' the outer template named by template_add. The result is written under path when path is set, and
' the two texts are returned joined by a blank line; any exception yields an empty string.
Imports System.IO

Partial Public Class clsCsharp

#Region "Web转master"
    ''' <summary>
    ''' Builds both files for one table. aspfile is the output base name without an extension, so
    ''' "news" produces news.aspx and news.aspx.cs. The method reads template_type, template_add and
    ''' path, and row columns such as FormShow, EditType, Field, caption, tip, jsnull, js and Type.
    ''' The whole body sits in one Try, so any failure, including a missing template file, ends in
    ''' the handler at the bottom instead of reaching the caller.
    ''' </summary>
    Public Function createFormWeb2master(ByVal aspfile As String) As String
        Try

            Dim form As String '所有字段
            form = ""

            Dim myStreamReader As StreamReader
            Dim strfilename As String '模板文件名
            'listAdd.aspx
            If Me.template_type Then
                ' Extended mode takes its templates straight from the "C#-asp.net" folder under
                ' StartupPath. The other mode uses the template_no_other subfolder, and its output
                ' is later embedded in the outer template at template_add.
                strfilename = Application.StartupPath & "\C#-asp.net\listAdd1.aspx"
            Else
                strfilename = Application.StartupPath & "\C#-asp.net\template_no_other\listAdd1.aspx"
            End If

            ' Templates are read with Encoding.Default, the system ANSI code page, but the outputs
            ' are written as gb2312 further down, so template text is decoded with whatever code
            ' page the machine uses.
            myStreamReader = New StreamReader(strfilename, System.Text.Encoding.Default)
            Dim table_list As String '整个aspx文件
            table_list = ""
            table_list = myStreamReader.ReadToEnd()
            myStreamReader.Close()

            Dim table_code As String '整个cs文件
            table_code = ""
            If Me.template_type Then
                strfilename = Application.StartupPath & "\C#-asp.net\listAdd1.aspx.cs"
            Else
                strfilename = Application.StartupPath & "\C#-asp.net\template_no_other\listAdd1.aspx.cs"
            End If

            myStreamReader = New StreamReader(strfilename, System.Text.Encoding.Default)
            table_code = myStreamReader.ReadToEnd()
            myStreamReader.Close()

            ' {tablename} is replaced here and again after the {form}, {check_js} and {change_js}
            ' substitutions, so a {tablename} copied in from field settings is also expanded. Text
            ' inserted by the later helper placeholders is not rescanned for it.
            table_list = table_list.Replace("{tablename}", dt.TableName)
            table_code = table_code.Replace("{tablename}", dt.TableName)

            Dim i As Integer
            Dim j As Integer
            Dim k As Integer

            Dim num As Integer

            Dim contrl As String

            ' One pass over every row builds the table rows of {form}. Rows whose FormShow is not
            ' True are skipped entirely. A row whose EditType matches none of the cases still gets
            ' a table row, with an empty control cell.
            For kk As Integer = 0 To dt.Rows.Count - 1
                contrl = ""
                If dt.Rows(kk)("FormShow") = True Then

                    ' Control IDs are the Field value. Handlers and labels address each control as
                    ' ctl00_ContentPlaceHolder1_ plus Field, which is the client ID ASP.NET gives
                    ' a control with that ID inside the ContentPlaceHolder1 region of a master
                    ' page, so the form has to live in that placeholder.
                    Select Case dt.Rows(kk)("EditType").ToString
                        Case "textbox"
                            Dim html As String
                            html = ""
                            ' multi turns the TextBox into a 300x70 multi-line area; the extra
                            ' attributes are spliced into the tag below.
                            If dt.Rows(kk)("multi") = True Then
                                html = " TextMode=""MultiLine""  Width=""300px"" Height=""70px"" "
                            End If

                            contrl &= "<asp:TextBox ID=""" & dt.Rows(kk)("Field") & """ " & html & " VALIDATIONGROUP=""add""  runat=""server"" class=""txtnormal"" onfocus=""setFocus('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()""></asp:TextBox>" & vbCrLf

                            ' An html editor replaces the TextBox outright rather than adding to
                            ' it. If htmlEditorMini is also set, the next block replaces it again,
                            ' so the mini toolbar wins.
                            If dt.Rows(kk)("html") = True Then
                                contrl = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf

                            End If

                            If dt.Rows(kk)("htmlEditorMini") = True Then
                                contrl = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf

                            End If


                            ' Upload controls are appended after whichever control was chosen
                            ' above. Their IDs are built from Field with the prefixes FileUpload_,
                            ' Button_upload_, Button_delete_ and Image_. The buttons bind to
                            ' Button_upload_<Field>_Click and Button_delete_<Field>_Click, which
                            ' the generated code-behind must define. The Image starts hidden.
                            If dt.Rows(kk)("upload") = True Then
                                contrl = contrl + "<input id=""FileUpload_" & dt.Rows(kk)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                contrl = contrl + "<asp:Button ID=""Button_upload_" & dt.Rows(kk)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(kk)("Field") & "_Click"" Text=""上传图片"" />" & vbCrLf
                                contrl = contrl + "<asp:Button ID=""Button_delete_" & dt.Rows(kk)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(kk)("Field") & "_Click"" Text=""删除图片"" />" & vbCrLf
                                contrl = contrl + "<br /><asp:Image ID=""Image_" & dt.Rows(kk)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf

                            End If
                            ' uploadVedio emits the same IDs and handler names as upload; only the
                            ' button captions differ.
                            If dt.Rows(kk)("uploadVedio") = True Then
                                contrl = contrl + "<input id=""FileUpload_" & dt.Rows(kk)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                contrl = contrl + "<asp:Button ID=""Button_upload_" & dt.Rows(kk)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(kk)("Field") & "_Click"" Text=""上传"" />" & vbCrLf
                                contrl = contrl + "<asp:Button ID=""Button_delete_" & dt.Rows(kk)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(kk)("Field") & "_Click"" Text=""删除"" />" & vbCrLf
                                contrl = contrl + "<br /><asp:Image ID=""Image_" & dt.Rows(kk)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf

                            End If

                        Case "combox"
                            ' An empty comboxTable means the items are written inline in
                            ' comboxValue. Otherwise an empty DropDownList with no ListItem
                            ' entries is emitted.
                            If dt.Rows(kk)("comboxTable") = "" Then
                                contrl = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(kk)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf

                                Dim text As String
                                ' Only this case trims the setting, so a trailing line break in
                                ' comboxValue is dropped. listValue, optionValue and checkValue
                                ' keep theirs, and the empty last line this leaves hits the
                                ' warning branch below.
                                text = Trim(dt.Rows(kk)("comboxValue"))
                                Dim sp1(), sp2() As String
                                Dim v1, v2 As String

                                ' Items are written one per line as value|text. Any line feed left
                                ' at the start of the value part is stripped by the Replace below,
                                ' so "1|A", a line break, then "2|B" yields items with values 1
                                ' and 2 and texts A and B.
                                sp1 = text.Split(vbCrLf)
                                For num = 0 To sp1.Length - 1
                                    ' IndexOf > 0 requires a '|' that is not the first character,
                                    ' so "|x", a blank line, or a line with no separator is
                                    ' rejected. The warning names the field and the line is left
                                    ' out, but generation continues.
                                    If sp1(num).IndexOf("|") > 0 Then
                                        '1|年薪5W以下
                                        sp1(num) = sp1(num).Replace(vbCrLf, "")
                                        ' Only the first two pieces are used: "1|A|B" gives value
                                        ' 1 and text A, and anything after a second '|' is
                                        ' dropped.
                                        sp2 = sp1(num).Split("|")
                                        v1 = sp2(1)
                                        v2 = sp2(0).Replace(vbLf, "")
                                        contrl &= "<asp:ListItem Value=""" & v2 & """>" & v1 & "</asp:ListItem>" & vbCrLf

                                    Else
                                        MessageBox.Show("组合框" & dt.Rows(kk)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                    End If

                                Next
                                contrl = contrl & "</asp:DropDownList>" & vbCrLf

                            Else
                                ' Table-backed combo: only the DropDownList tag is emitted, with
                                ' no items.
                                contrl = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(kk)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()""></asp:DropDownList>" & vbCrLf

                            End If

                        Case "listbox"
                            ' Same format and parsing as the combo case, except that listValue is
                            ' not trimmed and the ListBox gets no VALIDATIONGROUP.
                            If dt.Rows(kk)("listTable") = "" Then
                                contrl = vbCrLf & "<asp:ListBox ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf

                                Dim text As String
                                text = dt.Rows(kk)("listValue")
                                Dim sp1(), sp2() As String
                                Dim v1, v2 As String


                                sp1 = text.Split(vbCrLf)
                                For j = 0 To sp1.Length - 1
                                    If sp1(j).IndexOf("|") > 0 Then

                                        '1|年薪5W以下
                                        sp1(j) = sp1(j).Replace(vbCrLf, "")
                                        sp2 = sp1(j).Split("|")
                                        v1 = sp2(1)
                                        v2 = sp2(0).Replace(vbLf, "")
                                        contrl &= "<asp:ListItem Value=""" & v2 & """>" & v1 & "</asp:ListItem>" & vbCrLf

                                    Else
                                        MessageBox.Show("列表框" & dt.Rows(kk)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                    End If
                                Next
                                contrl = contrl & "</asp:ListBox>" & vbCrLf

                            Else
                                ' Table-backed list box: an opening and closing tag with no items
                                ' between them.
                                contrl = "<asp:ListBox ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf

                                contrl = contrl & "</asp:ListBox>" & vbCrLf
                            End If


                        ' Radio options are always parsed from optionValue, because this case has
                        ' no table-backed branch. The ListItem tags are concatenated without line
                        ' breaks.
                        Case "optionbox"
                            Dim text As String

                            text = dt.Rows(kk)("optionValue")
                            Dim sp1(), sp2() As String
                            Dim v1, v2 As String

                            sp1 = text.Split(vbCrLf)
                            contrl = "<asp:RadioButtonList ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf
                            ' GetUpperBound(0) equals Length - 1 for this one-dimensional array,
                            ' the same bound the other loops use.
                            For i = 0 To sp1.GetUpperBound(0)
                                If sp1(i).IndexOf("|") > 0 Then
                                    '1|年薪5W以下
                                    sp1(i) = sp1(i).Replace(vbCrLf, "")
                                    sp2 = sp1(i).Split("|")
                                    v1 = sp2(1)
                                    v2 = sp2(0).Replace(vbLf, "")
                                    contrl &= "<asp:ListItem Value=""" & v2 & """>" & v1 & "</asp:ListItem>"
                                Else
                                    MessageBox.Show("单选框" & dt.Rows(kk)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next
                            contrl = contrl & "</asp:RadioButtonList>" & vbCrLf

                        ' Inline checkValue items are built first. A non-empty checkTable then
                        ' overwrites them with an empty CheckBoxList, so the table setting wins
                        ' when both are filled. When both are empty, the control cell stays empty.
                        Case "checkbox"
                            contrl = ""
                            If dt.Rows(kk)("checkValue") <> "" Then
                                Dim text As String
                                text = dt.Rows(kk)("checkValue")
                                Dim sp1(), sp2() As String
                                Dim v1, v2 As String

                                sp1 = text.Split(vbCrLf)
                                contrl = "<asp:CheckBoxList ID=""" & dt.Rows(kk)("Field") & """ runat=""server""  RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                For k = 0 To sp1.Length - 1
                                    If sp1(k).IndexOf("|") > 0 Then
                                        '1|年薪5W以下
                                        sp1(k) = sp1(k).Replace(vbCrLf, "")
                                        sp2 = sp1(k).Split("|")
                                        v1 = sp2(1)
                                        v2 = sp2(0).Replace(vbLf, "")
                                        contrl &= "<asp:ListItem Value=""" & v2 & """>" & v1 & "</asp:ListItem>" & vbCrLf

                                    Else
                                        MessageBox.Show("多选框" & dt.Rows(kk)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                    End If

                                Next
                                contrl = contrl & "</asp:CheckBoxList>" & vbCrLf
                            End If

                            If dt.Rows(kk)("checkTable") <> "" Then
                                contrl = "<asp:CheckBoxList ID=""" & dt.Rows(kk)("Field") & """ runat=""server"" RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                contrl = contrl & "</asp:CheckBoxList>" & vbCrLf
                            End If


                    End Select

                    ' Each shown field becomes a three-cell row: caption, control, and a status
                    ' span whose ID is lbl_ plus the control's client ID. Both validation scripts
                    ' below write their messages into that span by this exact ID.
                    form += "<tr><td align=right> " & dt.Rows(kk)("caption") & ":   </td><td align=left> " & contrl & "   </td><td align=left> <span id=""lbl_ctl00_ContentPlaceHolder1_" & dt.Rows(kk)("Field") & """ class=""lblnormal"">"


                    ' The span starts out holding the tip text and, for required fields, the [必填]
                    ' marker. The scripts overwrite this through innerHTML whenever a check runs.
                    If dt.Rows(kk)("tip") <> "" Then
                        form = form + dt.Rows(kk)("tip")
                    End If

                    If dt.Rows(kk)("jsnull") = True Then
                        form = form & "[必填]"
                    End If

                    form = form & "</span>   </td></tr>" & vbCrLf
                End If

            Next

            ' The same form markup goes into both templates. A template without a {form}
            ' placeholder is left unchanged by Replace.
            table_list = table_list.Replace("{form}", form)
            table_code = table_code.Replace("{form}", form)

            'createCheck_js
            Dim js As String
            js = ""

            ' Submit check. This loop covers every row with js True and does not test FormShow.
            ' Each enabled check becomes an if block that writes a message into the field's span,
            ' sets class lblerror, focuses the field and returns false. Submission therefore stops
            ' at the first failing check, taken in row order and, within a row, in the order
            ' required, integer, date, money, e-mail, URL.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        ' Plain controls are read through document.aspnetForm by their client ID.
                        ' html and htmlEditorMini fields are FCKeditor instances, so emptiness is
                        ' tested on GetXHTML(true) and focus goes through the editor API.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value==''){" + vbCrLf
                        Else
                            js += "  if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf
                        End If

                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""必填！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf

                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        Else
                            js += "     FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "').Focus();" & vbCrLf
                        End If

                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                    ' Like "*int*" matches any Type containing int, such as int, bigint, smallint
                    ' or tinyint. The format checks skip empty values, so an empty optional field
                    ' passes. isInteger and the other checkers are only called by name, so the
                    ' page's script has to define them.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isInteger(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""数字格式不正确！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                    ' datetime and money need an exact Type match, so a Type such as smalldatetime
                    ' or smallmoney gets no format check.
                    If dt.Rows(i)("Type") = "datetime" Then
                        js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isDateTime(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""日期格式不正确！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                    If dt.Rows(i)("Type") = "money" Then
                        js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isMoney(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""货币格式不正确！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                    ' jsEmail and jsurl are independent flags, so one field can carry several
                    ' format blocks, always emitted in this fixed order.
                    If dt.Rows(i)("jsEmail") = True Then
                        js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!ismail(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""邮箱格式不正确！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                    If dt.Rows(i)("jsurl") = True Then
                        js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!IsURL(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""网址格式不正确！"";" + vbCrLf
                        js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        js &= "     return false; " + vbCrLf
                        js &= "  }" + vbCrLf
                    End If

                End If


            Next

            ' Both templates get the same script. When no row has js True, an empty string is
            ' substituted.
            table_list = table_list.Replace("{check_js}", js)
            table_code = table_code.Replace("{check_js}", js)

            'createChange_js
            'change js
            Dim js2 As String = ""
            ' On-change script. Each block compares obj with one control's client ID and tests
            ' text1.value. Neither name is declared in the emitted text, so the template code
            ' around {change_js} must supply them. Unlike the submit check, these blocks set 正确
            ' and class lblright on success instead of returning.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        ' For FCKeditor fields the block is emitted as JavaScript comments only,
                        ' so those fields get no on-change required check; they are checked only
                        ' at submit.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                            js2 &= "  " & vbTab & "   if(text1.value==""""){" + vbCrLf
                            js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" + vbCrLf
                            js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                            js2 &= "  " & vbTab & "   }else{" + vbCrLf
                            js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                            js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                            js2 &= "  " & vbTab & "   }" + vbCrLf
                            js2 &= "  " & vbTab & "}" + vbCrLf

                        Else
                            js2 += "  //if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf

                            js2 &= "  " & vbTab & "   //if(text1.value==""""){" + vbCrLf
                            js2 &= "  " & vbTab & "   //document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" + vbCrLf
                            js2 &= "  " & vbTab & "   //document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                            js2 &= "  " & vbTab & "   //}else{" + vbCrLf
                            js2 &= "  " & vbTab & "   //document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                            js2 &= "  " & vbTab & "   //document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                            js2 &= "  " & vbTab & "   //}" + vbCrLf
                            js2 &= "  " & vbTab & "//}" + vbCrLf
                        End If

                    End If


                    ' These format blocks mirror the submit-check conditions. A field with several
                    ' flags therefore gets several blocks for the same obj, and each one that runs
                    ' writes its own message to the span in turn.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                        js2 &= "  " & vbTab & "   if(text1.value!=''&&!isInteger(text1.value)){" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""数字格式不正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }else{" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }" + vbCrLf
                        js2 &= "  " & vbTab & "}" + vbCrLf
                    End If

                    If dt.Rows(i)("Type") = "datetime" Then
                        js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                        js2 &= "  " & vbTab & "   if(text1.value!=''&&!isDateTime(text1.value)){" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""日期格式不正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }else{" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }" + vbCrLf
                        js2 &= "  " & vbTab & "}" + vbCrLf
                    End If

                    If dt.Rows(i)("Type") = "money" Then
                        js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                        js2 &= "  " & vbTab & "   if(text1.value!=''&&!isMoney(text1.value)){" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""货币格式不正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }else{" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }" + vbCrLf
                        js2 &= "  " & vbTab & "}" + vbCrLf
                    End If

                    If dt.Rows(i)("jsEmail") = True Then
                        js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                        js2 &= "  " & vbTab & "   if(text1.value!=''&&!ismail(text1.value)){" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""邮箱格式不正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }else{" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }" + vbCrLf
                        js2 &= "  " & vbTab & "}" + vbCrLf
                    End If

                    If dt.Rows(i)("jsurl") = True Then
                        js2 += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf

                        js2 &= "  " & vbTab & "   if(text1.value!=''&&!IsURL(text1.value)){" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""网址格式不正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }else{" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        js2 &= "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        js2 &= "  " & vbTab & "   }" + vbCrLf
                        js2 &= "  " & vbTab & "}" + vbCrLf
                    End If

                End If


            Next

            ' The remaining placeholders are filled in the same order for both templates, so each
            ' helper is called once per template rather than once in total.
            table_list = table_list.Replace("{change_js}", js2)
            table_list = table_list.Replace("{tablename}", dt.TableName)
            table_list = table_list.Replace("{setControlValue}", createSetControlValue())

            table_list = table_list.Replace("{组合框初始化}", createInitCombox())

            table_list = table_list.Replace("{js}", CreateJS())
            table_list = table_list.Replace("{aspcode}", createAddEditCode())

            table_list = table_list.Replace("{pic_deal}", createPictureDeal())


            table_code = table_code.Replace("{change_js}", js2)
            table_code = table_code.Replace("{tablename}", dt.TableName)
            table_code = table_code.Replace("{setControlValue}", createSetControlValue())

            table_code = table_code.Replace("{组合框初始化}", createInitCombox())

            table_code = table_code.Replace("{js}", CreateJS())
            table_code = table_code.Replace("{aspcode}", createAddEditCode())

            table_code = table_code.Replace("{pic_deal}", createPictureDeal())

            Dim html_content As String
            Dim code_content As String
            html_content = ""
            code_content = ""
            Dim filename As String

            '不是扩展模式
            If Me.template_type = False Then
                'listAdd.aspx
                filename = Me.template_add
                ' Non-extended mode: the expanded pair is embedded in the outer template at
                ' template_add and its code file, template_add plus ".cs". Each outer file
                ' receives both {table_list} and {table_code}.
                Dim mySR As StreamReader, mySR2 As StreamReader
                Dim strFileName2 As String
                mySR = New StreamReader(filename, System.Text.Encoding.Default)
                ' If the .cs file cannot be opened, the markup reader that is already open is
                ' closed before the exception is rethrown to the outer handler.
                Try
                    mySR2 = New StreamReader(filename & ".cs", System.Text.Encoding.Default)
                Catch
                    mySR.Close()
                    Throw
                End Try
                html_content = mySR.ReadToEnd()
                mySR.Close()
                html_content = html_content.Replace("{table_list}", table_list)
                html_content = html_content.Replace("{table_code}", table_code)

                code_content = mySR2.ReadToEnd()
                mySR2.Close()
                code_content = code_content.Replace("{table_list}", table_list)
                code_content = code_content.Replace("{table_code}", table_code)

                ' The outer template's CodeFile attribute names its own .cs file and is repointed
                ' to the output name. For example, template_add tpl\add.aspx gives add.aspx.cs, so
                ' CodeFile="add.aspx.cs" becomes CodeFile="news.aspx.cs" when aspfile is news.
                ' code_content is not changed by this step.
                strFileName2 = filename.Substring(filename.LastIndexOf("\") + 1) & ".cs"
                html_content = html_content.Replace("CodeFile=""" & strFileName2 & """", "CodeFile=""" & aspfile & ".aspx.cs""")


            End If

            'end 不是扩展模式

            '写html和cs文件
            Dim mySw As StreamWriter
            ' Files are written only when path is non-empty; otherwise the method only returns the
            ' text. Both writers overwrite any existing file, since append is False, and encode as
            ' gb2312.
            If path <> "" Then
                If Me.template_type Then
                    mySw = New StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                    mySw.Write(table_list)
                    mySw.Close()

                    mySw = New StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                    mySw.Write(table_code)
                    mySw.Close()
                Else
                    mySw = New StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                    mySw.Write(html_content)
                    mySw.Close()

                    ' table_list and table_code are reassigned so the return value matches what
                    ' was written. With an empty path in this mode, the return value is the inner
                    ' expanded templates, not the wrapped pages.
                    table_list = html_content
                    mySw = New StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                    mySw.Write(code_content)
                    mySw.Close()

                    table_code = code_content

                End If

            End If

            ' The markup comes first, then two CRLFs, then the code-behind.
            Return table_list & vbCrLf & vbCrLf & table_code
        Catch ex As Exception
            ' Every failure lands here, including unreadable templates and write errors. Only the
            ' stack trace is shown and "" is returned, so an empty result is the failure signal.
            MessageBox.Show(ex.StackTrace)
            Return ""
        End Try
    End Function
#End Region

End Class
