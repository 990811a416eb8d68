' Generates a data-entry ASP.NET page pair (.aspx markup and its C# code-behind) from per-field
' settings held in the rows of dt, by filling placeholders in text templates. It reads two
' templates chosen by template_type and builds one form table row per shown field. It then builds
' two JavaScript bodies: one with submit-time checks and one with per-control checks keyed on each
' control's client ID. The remaining placeholders are filled by other generator methods of this
' class. When template_type is False, the filled pages are embedded in the outer template named by
' template_add; files are written only when path is non-empty, and the text is returned either
' way.
Imports welvidor.clsPublicString

Partial Public Class clsCsharp
    ''' <summary>
    ''' aspfile is the base file name without extension: it becomes Name.aspx and Name.aspx.cs under
    ''' path and also goes into the rewritten CodeFile attribute. The result is the markup, two line
    ''' breaks, then the code-behind, or an empty string if anything throws.
    ''' </summary>
    Function createFormWeb2master_edit(ByVal aspfile As String) As String
        Dim FormCode As String
        Dim str1 As String
        Dim i As Integer
        Dim jsstr As String
        Dim jsSaveFlag As Boolean
        Dim NullFlag As Boolean
        Try
            Dim form As String = ""
            Dim sr As IO.StreamReader
            Dim templatepath As String
            ' Both templates come from folders beside the running executable. True selects the
            ' listEdit pair; False selects the listAdd1 pair under template_no_other, which is
            ' later wrapped in the template_add page.
            If template_type Then
                templatepath = System.Windows.Forms.Application.StartupPath & "\C#-asp.net\listEdit.aspx"
            Else
                templatepath = System.Windows.Forms.Application.StartupPath & "\C#-asp.net\template_no_other\listAdd1.aspx"
            End If
            '读取模板
            sr = New IO.StreamReader(templatepath, System.Text.Encoding.Default)
            ' Templates are decoded with the system default ANSI code page, while the outputs
            ' below are written as gb2312, so templates must be saved in a matching encoding.
            Dim listpage As String = ""
            listpage = sr.ReadToEnd
            sr.Close()
            Dim codepage As String = ""
            If template_type Then
                templatepath = System.Windows.Forms.Application.StartupPath & "\C#-asp.net\listEdit.aspx.cs"
            Else
                templatepath = System.Windows.Forms.Application.StartupPath & "\C#-asp.net\template_no_other\listAdd1.aspx.cs"
            End If
            '读取模板
            sr = New IO.StreamReader(templatepath, System.Text.Encoding.Default)

            codepage = sr.ReadToEnd
            sr.Close()
            ' {tablename} is replaced here and again further down. The second pass only matters if
            ' text inserted in between (the form or scripts) carries the token.
            listpage = listpage.Replace("{tablename}", dt.TableName)
            codepage = codepage.Replace("{tablename}", dt.TableName)

            '************************************************
            jsSaveFlag = False
            NullFlag = False
            Dim STATEcontrol As String = ""
            ' First pass: one table row of markup per field whose FormShow is True. STATEcontrol
            ' is reset for every row, so an unknown EditType yields a row with a caption and an
            ' empty control cell.
            For i = 0 To dt.Rows.Count - 1
                STATEcontrol = ""
                If dt.Rows(i)("FormShow") = True Then
                    ' Each control's ID is the raw Field value. The scripts below address it as
                    ' ctl00_ContentPlaceHolder1_ plus Field, which is the client ID ASP.NET gives
                    ' a control inside that content placeholder of a master page, so the page must
                    ' use that master layout for the scripts to find anything.
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "textbox"
                            Dim FlagMultiLine As String
                            FlagMultiLine = ""
                            If dt.Rows(i)("multi") = True Then
                                ' Multi-line text boxes get a fixed 300x70 pixel size; single-line
                                ' ones take their size from the txtnormal class.
                                FlagMultiLine = " TextMode=""MultiLine""  Width=""300px"" Height=""70px"" "
                            End If
                            STATEcontrol = "<asp:TextBox ID=""" & dt.Rows(i)("Field") & """ " & FlagMultiLine & " VALIDATIONGROUP=""add""  runat=""server"" class=""txtnormal"" onfocus=""setFocus('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()""></asp:TextBox>" & vbCrLf
                            ' The html and htmlEditorMini flags replace the text box with an
                            ' FCKeditor control and differ only in toolbar set. Because both
                            ' assign rather than append, the mini editor wins when both flags are
                            ' set.
                            If dt.Rows(i)("html") = True Then
                                STATEcontrol = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            If dt.Rows(i)("htmlEditorMini") = True Then
                                STATEcontrol = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i)("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            ' Upload controls are appended with +=, so they follow whichever
                            ' control was chosen above. The generated buttons name their server
                            ' handlers Button_upload_Field_Click and Button_delete_Field_Click, so
                            ' the code-behind must define methods with exactly those names.
                            If dt.Rows(i)("upload") = True Then
                                STATEcontrol += "<input id=""FileUpload_" & dt.Rows(i)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                STATEcontrol += "<asp:Button ID=""Button_upload_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i)("Field") & "_Click"" Text=""上传图片"" />" & vbCrLf
                                STATEcontrol += "<asp:Button ID=""Button_delete_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i)("Field") & "_Click"" Text=""删除图片"" />" & vbCrLf
                                STATEcontrol += "<br /><asp:Image ID=""Image_" & dt.Rows(i)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If
                            If dt.Rows(i)("uploadVedio") = True Then
                                STATEcontrol += "<input id=""FileUpload_" & dt.Rows(i)("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                STATEcontrol += "<asp:Button ID=""Button_upload_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i)("Field") & "_Click"" Text=""上传"" />" & vbCrLf
                                STATEcontrol += "<asp:Button ID=""Button_delete_" & dt.Rows(i)("Field") & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i)("Field") & "_Click"" Text=""删除"" />" & vbCrLf
                                STATEcontrol += "<br /><asp:Image ID=""Image_" & dt.Rows(i)("Field") & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If

                        Case "combox"
                            ' A blank comboxTable means the items are typed into comboxValue.
                            ' Otherwise an empty drop-down with no items is emitted.
                            If dt.Rows(i)("comboxTable") = "" Then
                                STATEcontrol = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                Dim str As String = Trim(dt.Rows(i)("comboxValue"))
                                Dim strRow() As String
                                Dim myName As String
                                Dim myValue As String
                                Dim ddd() As String
                                ' comboxValue holds one value|text pair per line. For example,
                                ' "1|North" CR LF "2|South" splits on CR into "1|North" and LF
                                ' "2|South". The LF is stripped from the value half below, giving
                                ' items 1=North and 2=South.
                                strRow = str.Split(Chr(13))
                                Dim j As Integer
                                For j = 0 To strRow.Length - 1
                                    ' The bar must sit after at least one character: "|South" is
                                    ' rejected, while a piece that is just LF then "|South" passes
                                    ' with an empty value. Only the first two parts of the split
                                    ' are used, so text after a second bar is dropped.
                                    If strRow(j).IndexOf("|") > 0 Then
                                        ' The split on CR has already removed every CR, so this
                                        ' replacement has nothing to match; the LF left at the
                                        ' start of each later piece is removed from the value half
                                        ' instead.
                                        strRow(j) = strRow(j).Replace(vbCrLf, "")
                                        ddd = strRow(j).Split("|")
                                        myName = ddd(1)
                                        myValue = ddd(0).Replace(vbLf, "")
                                        STATEcontrol = STATEcontrol & "<asp:ListItem Value=""" & myValue & """>" & myName & "</asp:ListItem>" & vbCrLf
                                    Else
                                        ' A malformed line only shows a warning and is skipped;
                                        ' generation continues. A trailing line break leaves a
                                        ' last piece with no bar, which also triggers this
                                        ' message.
                                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                STATEcontrol &= "</asp:DropDownList>" & vbCrLf
                            Else
                                ' This empty drop-down keeps the same ID and event attributes as
                                ' the typed-list form, so the generated scripts address it the
                                ' same way.
                                STATEcontrol = vbCrLf & "<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()""></asp:DropDownList>" & vbCrLf
                            End If
                        Case "listbox"
                            ' The list box follows the drop-down's pair format and rules, reading
                            ' listValue, without Trim. A non-empty listTable gives an empty list
                            ' box.
                            If dt.Rows(i)("listTable") = "" Then
                                STATEcontrol = vbCrLf & "<asp:ListBox ID=""" & dt.Rows(i)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                Dim myName As String
                                Dim myValue As String
                                Dim ddd() As String
                                Dim str As String = dt.Rows(i)("listValue")
                                Dim strRow() As String
                                Dim j As Integer
                                strRow = str.Split(Chr(13))
                                For j = 0 To strRow.Length - 1
                                    If strRow(j).IndexOf("|") > 0 Then
                                        strRow(j) = strRow(j).Replace(vbCrLf, "")
                                        ddd = strRow(j).Split("|")
                                        myName = ddd(1)
                                        myValue = ddd(0).Replace(vbLf, "")
                                        STATEcontrol = STATEcontrol & "<asp:ListItem Value=""" & myValue & """>" & myName & "</asp:ListItem>" & vbCrLf
                                    Else

                                        MessageBox.Show("列表框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next

                                STATEcontrol &= "</asp:ListBox>" & vbCrLf
                            Else
                                STATEcontrol = "<asp:ListBox ID=""" & dt.Rows(i)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                STATEcontrol &= "</asp:ListBox>" & vbCrLf
                            End If
                        Case "optionbox"
                            ' Radio options always come from optionValue; there is no table-driven
                            ' form here. Items are concatenated without line breaks, which only
                            ' affects the layout of the generated markup.
                            Dim str As String = dt.Rows(i)("optionValue")
                            Dim strRow() As String
                            Dim myName As String
                            Dim myValue As String
                            strRow = str.Split(Chr(13))
                            Dim j As Integer
                            STATEcontrol = "<asp:RadioButtonList ID=""" & dt.Rows(i)("Field") & """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "')"" onkeydown=""keyDown()"">" & vbCrLf
                            For j = 0 To strRow.GetUpperBound(0)
                                If strRow(j).IndexOf("|") > 0 Then
                                    strRow(j) = strRow(j).Replace(vbCrLf, "")
                                    Dim ddd() As String
                                    ddd = strRow(j).Split("|")
                                    myName = ddd(1)
                                    myValue = ddd(0).Replace(vbLf, "")
                                    STATEcontrol = STATEcontrol & "<asp:ListItem Value=""" & myValue & """>" & myName & "</asp:ListItem>"
                                Else
                                    MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next

                            STATEcontrol &= "</asp:RadioButtonList>" & vbCrLf
                        Case "checkbox"
                            STATEcontrol = ""
                            ' A non-empty checkValue builds a four-column horizontal check list
                            ' from the same value|text pairs.
                            If dt.Rows(i)("checkValue") <> "" Then
                                Dim str As String = dt.Rows(i)("checkValue")
                                Dim strRow() As String = str.Split(Chr(13))
                                STATEcontrol = "<asp:CheckBoxList ID=""" & dt.Rows(i)("Field") & """ runat=""server""  RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                Dim j As Integer
                                For j = 0 To strRow.Length - 1
                                    If strRow(j).IndexOf("|") > 0 Then
                                        Dim str2() As String
                                        strRow(j) = strRow(j).Replace(vbCrLf, "")
                                        str2 = strRow(j).Split("|")
                                        Dim strRowText As String = str2(1)
                                        Dim strRowValue As String = str2(0).Replace(vbLf, "")
                                        STATEcontrol = STATEcontrol & "<asp:ListItem Value=""" & strRowValue & """>" & strRowText & "</asp:ListItem>" & vbCrLf
                                    Else
                                        MessageBox.Show("多选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next

                                STATEcontrol &= "</asp:CheckBoxList>" & vbCrLf
                            End If
                            ' A non-empty checkTable replaces any list built from checkValue with
                            ' an empty one. If both are blank, STATEcontrol stays empty and the
                            ' row has no control.
                            If dt.Rows(i)("checkTable") <> "" Then
                                STATEcontrol = "<asp:CheckBoxList ID=""" & dt.Rows(i)("Field") & """ runat=""server"" RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                STATEcontrol &= "</asp:CheckBoxList>" & vbCrLf
                            End If
                    End Select
                    ' The third cell's span ID is lbl_ plus the control's client ID. Both
                    ' generated scripts write messages into it and swap its class between
                    ' lblnormal, lblerror and lblright, so this ID pattern must stay in step with
                    ' them.
                    form += "<tr><td align=right> " & dt.Rows(i)("caption") & ":   </td><td align=left> " & STATEcontrol & "   </td><td align=left> <span id=""lbl_ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & """ class=""lblnormal"">"
                    If dt.Rows(i)("tip") <> "" Then
                        form += dt.Rows(i)("tip")
                    End If
                    ' jsnull adds a visible required marker after the tip. The actual check is
                    ' emitted below only when js is also True.
                    If dt.Rows(i)("jsnull") = True Then
                        form &= "[必填]"
                    End If
                    form &= "</span>   </td></tr>" & vbCrLf
                End If
            Next
            ' The same form markup goes into both templates, so either may carry the {form} token.
            listpage = listpage.Replace("{form}", form)
            codepage = codepage.Replace("{form}", form)
            '************************************************
            str1 = ""
            ' Second pass: the body of the submit check, in row order. This pass tests js and not
            ' FormShow, so every js field gets a check here.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        ' Rich editors are not plain form inputs, so emptiness is read through the
                        ' FCKeditor API (GetXHTML) and focus is set through the same API. Plain
                        ' controls are read through document.aspnetForm.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value==''){" + vbCrLf
                        Else
                            str1 += "  if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf
                        End If
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""必填！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        Else
                            str1 += "     FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & "').Focus();" & vbCrLf
                        End If
                        ' Every emitted block ends in return false, so the first failing check in
                        ' row order stops the submit. Its field gets the focus and an error label,
                        ' and later fields are not checked in that run.
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf
                    End If
                    ' Like "*int*" matches any type name containing int, such as int, bigint,
                    ' smallint and tinyint. "datetime" and "money" are compared exactly, so
                    ' "smalldatetime" or "smallmoney" get no format check.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isInteger(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""数字格式不正确！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf

                    End If
                    ' The type checks skip empty values (value!='' first), so a field can fail
                    ' them only when something was entered. isInteger, isDateTime, isMoney, ismail
                    ' and IsURL are called by name and must be defined by the page's own scripts.
                    If dt.Rows(i)("Type") = "datetime" Then
                        str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isDateTime(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""日期格式不正确！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!isMoney(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""货币格式不正确！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsEmail") = True Then
                        str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!ismail(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""邮箱格式不正确！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf
                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        str1 += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value!=''&&!IsURL(document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""网址格式不正确！"";" + vbCrLf
                        str1 += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str1 += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                        str1 += "     return false; " & vbCrLf
                        str1 += "  }" & vbCrLf
                    End If
                End If
            Next

            ' {check_js} only receives the if-blocks; the surrounding function and its final
            ' return come from the template.
            listpage = listpage.Replace("{check_js}", str1)
            codepage = codepage.Replace("{check_js}", str1)
            '********************************************************************
            jsstr = ""
            ' Third pass: per-control checks. Each block runs only when the string obj equals that
            ' field's client ID and reads text1.value, so the template function receiving this
            ' body must define both names.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            ' A passing required check sets the label to a success text with class
                            ' lblright, where the submit check only sets errors.
                            jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                            jsstr += "  	   if(text1.value==""""){" & vbCrLf
                            jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" & vbCrLf
                            jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                            jsstr += "  	   }else{" & vbCrLf
                            jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                            jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                            jsstr += "  	   }" & vbCrLf
                            jsstr += "  	}" & vbCrLf
                        Else
                            ' For rich editors the block is emitted entirely commented out, so
                            ' those fields get no per-control check. Only the submit check covers
                            ' them.
                            jsstr += "  //if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf
                            jsstr += "  	   //if(text1.value==""""){" & vbCrLf
                            jsstr += "  	   //document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" & vbCrLf
                            jsstr += "  	   //document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                            jsstr += "  	   //}else{" & vbCrLf
                            jsstr += "  	   //document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                            jsstr += "  	   //document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                            jsstr += "  	   //}" & vbCrLf
                            jsstr += "  	//}" & vbCrLf
                        End If
                    End If
                    ' These blocks share the order and empty-value rule of the submit checks. When
                    ' one field gets several blocks, all of them run and the last one to write the
                    ' label decides what is shown.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        jsstr += "  	   if(text1.value!=''&&!isInteger(text1.value)){" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""数字格式不正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        jsstr += "  	   }else{" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        jsstr += "  	   }" & vbCrLf
                        jsstr += "  	}" & vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "datetime" Then
                        jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        jsstr += "  	   if(text1.value!=''&&!isDateTime(text1.value)){" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""日期格式不正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        jsstr += "  	   }else{" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        jsstr += "  	   }" & vbCrLf
                        jsstr += "  	}" & vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        jsstr += "  	   if(text1.value!=''&&!isMoney(text1.value)){" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""货币格式不正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        jsstr += "  	   }else{" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        jsstr += "  	   }" & vbCrLf
                        jsstr += "  	}" & vbCrLf
                    End If
                    If dt.Rows(i)("jsEmail") = True Then
                        jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        jsstr += "  	   if(text1.value!=''&&!ismail(text1.value)){" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""邮箱格式不正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        jsstr += "  	   }else{" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        jsstr += "  	   }" & vbCrLf
                        jsstr += "  	}" & vbCrLf
                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        jsstr += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        jsstr += "  	   if(text1.value!=''&&!IsURL(text1.value)){" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""网址格式不正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        jsstr += "  	   }else{" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        jsstr += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        jsstr += "  	   }" & vbCrLf
                        jsstr += "  	}" & vbCrLf
                    End If
                End If
            Next
            listpage = listpage.Replace("{change_js}", jsstr)

            listpage = listpage.Replace("{tablename}", dt.TableName)
            ' The setControlValue, combo box initialisation, js, aspcode and pic_deal placeholders
            ' are filled by other generators of this class. Each is called once per page here, so
            ' each runs twice in all.
            listpage = listpage.Replace("{setControlValue}", createSetControlValue())
            listpage = listpage.Replace("{组合框初始化}", createInitCombox())


            listpage = listpage.Replace("{js}", CreateJS())
            listpage = listpage.Replace("{aspcode}", createEditCode())
            listpage = listpage.Replace("{pic_deal}", createPictureDeal())

            ' The code-behind gets the same substitutions in the same order as the markup above.
            codepage = codepage.Replace("{change_js}", jsstr)
            codepage = codepage.Replace("{tablename}", dt.TableName)
            codepage = codepage.Replace("{setControlValue}", createSetControlValue())
            codepage = codepage.Replace("{组合框初始化}", createInitCombox())


            codepage = codepage.Replace("{js}", CreateJS())
            codepage = codepage.Replace("{aspcode}", createEditCode())
            codepage = codepage.Replace("{pic_deal}", createPictureDeal())

            Dim ss2 As String = ""
            Dim ss22 As String = ""
            ' In this mode the filled pages become fragments: template_add is read as the outer
            ' markup and template_add plus .cs as the outer code-behind. Each has {table_list} and
            ' {table_code} replaced by the two filled pages.
            If template_type = False Then
                templatepath = template_add
                Dim sr2, sr3 As IO.StreamReader
                sr2 = New IO.StreamReader(templatepath, System.Text.Encoding.Default)
                ss2 = sr2.ReadToEnd
                sr2.Close()
                sr3 = New IO.StreamReader(templatepath & ".cs", System.Text.Encoding.Default)
                ss2 = ss2.Replace("{table_list}", listpage)
                ss2 = ss2.Replace("{table_code}", codepage)

                ss22 = sr3.ReadToEnd
                sr3.Close()
                ss22 = ss22.Replace("{table_list}", listpage)
                ss22 = ss22.Replace("{table_code}", codepage)
                Dim newtemplate_addcs As String

                ' This rebuilds the outer template's own code-behind file name to find its
                ' CodeFile attribute. For example, template_add "C:\t\add.aspx" gives
                ' "add.aspx.cs", so CodeFile="add.aspx.cs" becomes CodeFile="Foo.aspx.cs" when
                ' aspfile is "Foo". The code-behind text gets no such rewrite.
                newtemplate_addcs = templatepath.Substring(templatepath.LastIndexOf("\") + 1) & ".cs"
                ss2 = ss2.Replace("CodeFile=""" & newtemplate_addcs & """", "CodeFile=""" & aspfile & ".aspx.cs""")
            End If



            ' An empty path skips writing. In the template_add mode the return value then holds
            ' the unwrapped fragments, because listpage and codepage are reassigned only in the
            ' branch that writes.
            If path <> "" Then
                If template_type Then
                    Dim sw As IO.StreamWriter
                    ' Output files are overwritten, not appended (the False argument), and encoded
                    ' as gb2312, so the Chinese messages in the generated scripts keep their
                    ' meaning only where that encoding is read back.
                    sw = New IO.StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                    sw.Write(listpage)
                    sw.Close()
                    sw = New IO.StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                    sw.Write(codepage)
                    sw.Close()
                Else
                    Dim sw As IO.StreamWriter
                    sw = New IO.StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                    sw.Write(ss2)
                    sw.Close()
                    ' The wrapped texts replace the fragments so the returned string matches what
                    ' was written to disk.
                    listpage = ss2
                    sw = New IO.StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                    sw.Write(ss22)
                    sw.Close()
                    codepage = ss22
                End If
            End If
            ' The two pages are joined by a blank line.
            FormCode = listpage & vbCrLf & vbCrLf & codepage
        Catch ex As System.Exception
            ' Any failure, such as a missing template, an unreadable output path, or a DBNull in a
            ' compared column, only shows the stack trace and makes the method return an empty
            ' string. Files already written before the failure stay on disk.
            MessageBox.Show(ex.StackTrace)
            FormCode = ""
        End Try
        Return FormCode

    End Function
End Class
