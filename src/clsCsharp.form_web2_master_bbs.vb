' Builds an ASP.NET add/edit page and its C# code-behind from two template files, driven by the
' class's dt table, where each row describes one field. The templates are read from the
' application folder and filled in a fixed order: the table name, form markup built from rows with
' FormShow set, a submit-time validation script, a per-field change-validation script, and then
' text returned by the class's other create methods. Both templates receive the same
' substitutions. When the class's path is non-empty the results are written to disk. Either way
' the combined text is returned, or an empty string after any exception.
Imports ICSharpCode.TextEditor.Document
Imports System.Text
Imports System.IO
Partial Public Class clsCsharp

    ''' <summary>
    ''' The aspfile argument only names the output files, aspfile.aspx and aspfile.aspx.cs. All
    ''' content comes from dt, dt.TableName and the two templates, so a different name yields
    ''' identical text.
    ''' </summary>
    Public Function createFormWeb2masterBBS(ByVal aspfile As String) As String
        ' Every step, including template reads, helper calls and file writes, sits inside this
        ' Try. A missing template, a bad cell value or a failed write therefore all end in the
        ' Catch at the bottom, with a message box and an empty result.
        Try
            '生成asp文件
            Dim str_form As String = ""

            Dim sr As StreamReader
            ' Templates are resolved under the C#-asp.net folder of Application.StartupPath and
            ' decoded with the system's default code page, while the output is written as gb2312
            ' further down. The template bytes must match that default code page to be read as
            ' intended.
            sr = New StreamReader(Application.StartupPath + "\C#-asp.net\listAddBBS.aspx", Encoding.Default)
            Dim tempasp As String = ""


            ' ReadToEnd loads the whole template and the reader is closed at once, so the same
            ' variable can be reused for the code-behind template.
            tempasp = sr.ReadToEnd()
            sr.Close()

            Dim tempaspCs As String = ""
            ' The code-behind template receives every substitution made to the page template. A
            ' placeholder absent from one template is a no-op for that template.
            sr = New StreamReader(Application.StartupPath + "\C#-asp.net\listAddBBS.aspx.cs", Encoding.Default)
            tempaspCs = sr.ReadToEnd()
            sr.Close()

            ' {tablename} is replaced now and again near the end. The second pass only catches
            ' occurrences arriving with the {form}, {check_js} or {change_js} text inserted in
            ' between, not those in text inserted after it.
            tempasp = tempasp.Replace("{tablename}", dt.TableName)
            tempaspCs = tempaspCs.Replace("{tablename}", dt.TableName)

            Dim li_add As Boolean = False
            Dim li_edit As Boolean = False
            ' conform holds the control markup for the current field. Because it is reset per row,
            ' an EditType not matched below still yields a table row with caption and tip but an
            ' empty control cell.
            Dim conform As String = ""
            ' Rows are processed in table order, which fixes the order of fields on the form and
            ' of the checks in both scripts.
            For i As Integer = 0 To dt.Rows.Count - 1
                conform = ""
                ' Only rows with FormShow set get markup here; the validation loops further down
                ' test js instead and do not look at this flag.
                If dt.Rows(i)("FormShow") = True Then
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "textbox"
                            Dim multi As String = ""
                            ' multi turns the textbox into a 300x70 px multiline box. These
                            ' attributes are dropped when an editor overwrites conform below.
                            If dt.Rows(i)("multi") = True Then
                                multi = " TextMode=""MultiLine""  Width=""300px"" Height=""70px"" "
                            End If
                            ' Every control's ID is the column name in Field. The scripts address
                            ' it as ctl00_ContentPlaceHolder1_ plus that name, the client ID
                            ' ASP.NET gives a server control inside a master page's
                            ' ContentPlaceHolder1; a template using another placeholder id would
                            ' break those lookups.
                            conform &= "<asp:TextBox ID=""" + dt.Rows(i)("Field") + """ " + multi + " VALIDATIONGROUP=""add""  runat=""server"" class=""txtnormal"" onfocus=""setFocus('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()""></asp:TextBox>" & vbCrLf
                            If dt.Rows(i)("html") = True Then
                                ' html assigns with '=' rather than appending, so the plain
                                ' textbox above is discarded and an FCKeditor with the Default
                                ' toolbar takes its place.
                                conform = "<FCKeditorV2:FCKeditor ID=""" + dt.Rows(i)("Field") + """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            ' Checked after html, so when both flags are set this mini-toolbar
                            ' editor wins by overwriting again.
                            If dt.Rows(i)("htmlEditorMini") = True Then
                                conform = "<FCKeditorV2:FCKeditor ID=""" + dt.Rows(i)("Field") + """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            ' Upload controls are appended after whatever control is left in
                            ' conform. For a field named Photo this gives FileUpload_Photo,
                            ' Button_upload_Photo, Button_delete_Photo and Image_Photo, with
                            ' OnClick naming Button_upload_Photo_Click and
                            ' Button_delete_Photo_Click, handlers the code-behind must define.
                            If dt.Rows(i)("upload") = True Then
                                conform += "<input id=""FileUpload_" + dt.Rows(i)("Field") + """ type=""file"" runat=""server"" />" & vbCrLf
                                conform += "<asp:Button ID=""Button_upload_" + dt.Rows(i)("Field") + """ runat=""server"" OnClick=""Button_upload_" + dt.Rows(i)("Field") + "_Click"" Text=""上传图片"" />" & vbCrLf
                                conform += "<asp:Button ID=""Button_delete_" + dt.Rows(i)("Field") + """ runat=""server"" OnClick=""Button_delete_" + dt.Rows(i)("Field") + "_Click"" Text=""删除图片"" />" & vbCrLf
                                conform += "<br /><asp:Image ID=""Image_" + dt.Rows(i)("Field") + """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If
                            ' Same control set and ID scheme as the picture upload; only the
                            ' button captions differ.
                            If dt.Rows(i)("uploadVedio") = True Then
                                conform += "<input id=""FileUpload_" + dt.Rows(i)("Field") + """ type=""file"" runat=""server"" />" & vbCrLf
                                conform += "<asp:Button ID=""Button_upload_" + dt.Rows(i)("Field") + """ runat=""server"" OnClick=""Button_upload_" + dt.Rows(i)("Field") + "_Click"" Text=""上传"" />" & vbCrLf
                                conform += "<asp:Button ID=""Button_delete_" + dt.Rows(i)("Field") + """ runat=""server"" OnClick=""Button_delete_" + dt.Rows(i)("Field") + "_Click"" Text=""删除"" />" & vbCrLf
                                conform += "<br /><asp:Image ID=""Image_" + dt.Rows(i)("Field") + """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If
                        ' comboxTable picks the item source. Empty means the items are written
                        ' inline from comboxValue; non-empty means an empty DropDownList is
                        ' emitted.
                        Case "combox"
                            If dt.Rows(i)("comboxTable") = "" Then
                                conform += vbCrLf + "<asp:DropDownList ID=""" + dt.Rows(i)("Field") + """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()"">" + vbCrLf
                                ' comboxValue holds one value|text pair per line; Trim removes
                                ' only surrounding spaces before the split.
                                Dim listValue As String = Trim(dt.Rows(i)("comboxValue"))
                                ' Splitting on Chr(13) alone leaves the LF of each CRLF at the
                                ' start of the next piece. Example: "1|省" CRLF "2|市" gives "1|省"
                                ' and LF+"2|市"; the vbCrLf replace below finds nothing, and the
                                ' vbLf replace on the value part yields Value="2" with text 市.
                                Dim list() As String = listValue.Split(Chr(13))
                                Dim idx As Integer
                                Dim listMCB As String
                                Dim listvaule() As String
                                Dim listtext2 As String
                                For idx = 0 To list.Length - 1
                                    ' IndexOf > 0 needs at least one character before the first
                                    ' bar. A piece with no bar, an empty piece, or one starting
                                    ' with "|" such as "|省" goes to the warning instead.
                                    If list(idx).IndexOf("|") > 0 Then
                                        list(idx) = list(idx).Replace(vbCrLf, "")
                                        listvaule = list(idx).Split("|")
                                        ' Only the first two bar-separated parts are used: "1|省|x"
                                        ' gives value 1 and text 省, and the rest is dropped.
                                        listMCB = listvaule(1)
                                        ' LF removal is needed only on the value part, since the
                                        ' leading LF left by the split sits before the bar.
                                        listtext2 = listvaule(0).Replace(vbLf, "")
                                        conform += "<asp:ListItem Value=""" + listtext2 + """>" + listMCB + "</asp:ListItem>" + vbCrLf
                                    Else
                                        ' The warning names the field and shows the expected 1|省
                                        ' format. The bad piece is skipped and the loop continues
                                        ' with the next one.
                                        MessageBox.Show("组合框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End If
                                Next
                                conform += "</asp:DropDownList>" + vbCrLf
                            Else
                                ' With a table named in comboxTable no items are written here, so
                                ' the list is empty in the generated markup.
                                conform += vbCrLf + "<asp:DropDownList ID=""" + dt.Rows(i)("Field") + """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()""></asp:DropDownList>" + vbCrLf
                            End If
                        Case "listbox"
                            ' Same value|text parsing as the combox branch, but listValue is not
                            ' trimmed first, so spaces at its start or end stay in the first and
                            ' last pieces.
                            If dt.Rows(i)("listTable") = "" Then
                                conform += vbCrLf + "<asp:ListBox ID=""" + dt.Rows(i)("Field") + """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()"">" + vbCrLf
                                Dim listvalue As String = dt.Rows(i)("listValue")
                                Dim comboxlist() As String = listvalue.Split(Chr(13))
                                Dim idx As Integer
                                Dim listvaule() As String
                                Dim listtext As String
                                Dim listtext2 As String
                                For idx = 0 To comboxlist.Length - 1
                                    If comboxlist(idx).IndexOf("|") > 0 Then
                                        comboxlist(idx) = comboxlist(idx).Replace(vbCrLf, "")
                                        listvaule = comboxlist(idx).Split("|")
                                        listtext = listvaule(1)
                                        listtext2 = listvaule(0).Replace(vbLf, "")
                                        conform += "<asp:ListItem Value=""" + listtext2 + """>" + listtext + "</asp:ListItem>" + vbCrLf
                                    Else
                                        MessageBox.Show("列表框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                conform += "</asp:ListBox>" + vbCrLf
                            Else
                                ' Table-backed list boxes are emitted empty, like table-backed
                                ' drop-downs.
                                conform += "<asp:ListBox ID=""" + dt.Rows(i)("Field") + """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()"">" + vbCrLf
                                conform += "</asp:ListBox>" + vbCrLf
                            End If
                        ' Radio lists have no table option. Items always come from optionValue,
                        ' and an empty optionValue splits into one empty piece, which shows the
                        ' warning and leaves an empty list.
                        Case "optionbox"
                            Dim op_list As String = dt.Rows(i)("optionValue")

                            Dim op_lists() As String = op_list.Split(Chr(13))
                            conform += "<asp:RadioButtonList ID=""" + dt.Rows(i)("Field") + """ runat=""server"" onblur=""inputBlur('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "')"" onkeydown=""keyDown()"">" + vbCrLf
                            Dim op As Integer
                            Dim oplistvaule() As String
                            Dim oplist1 As String
                            Dim oplist2 As String
                            ' GetUpperBound(0) equals Length - 1 here, so every piece is visited,
                            ' as in the other branches.
                            For op = 0 To op_lists.GetUpperBound(0)
                                If op_lists(op).IndexOf("|") > 0 Then
                                    op_lists(op) = op_lists(op).Replace(vbCrLf, "")
                                    oplistvaule = op_lists(op).Split("|")
                                    oplist1 = oplistvaule(1)
                                    oplist2 = oplistvaule(0).Replace(vbLf, "")
                                    ' Radio items are appended without a line break, so they share
                                    ' one line in the generated source; this affects layout only.
                                    conform += "<asp:ListItem Value=""" + oplist2 + """>" + oplist1 + "</asp:ListItem>"
                                Else
                                    MessageBox.Show("单选框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next
                            conform += "</asp:RadioButtonList>" + vbCrLf
                        Case "checkbox"
                            conform = ""
                            ' A non-empty checkValue builds an inline CheckBoxList laid out four
                            ' per row horizontally, using the same value|text parsing as above.
                            If dt.Rows(i)("checkValue") <> "" Then
                                Dim ch_value As String = dt.Rows(i)("checkValue")
                                Dim ch_values() As String = ch_value.Split(Chr(13))
                                conform += "<asp:CheckBoxList ID=""" + dt.Rows(i)("Field") + """ runat=""server"" " + " RepeatColumns=""4"" RepeatDirection=""Horizontal"">" + vbCrLf
                                Dim ci As Integer
                                Dim chvalue() As String
                                Dim list1 As String
                                Dim list2 As String
                                For ci = 0 To ch_values.Length - 1
                                    If ch_values(ci).IndexOf("|") > 0 Then
                                        ch_values(ci) = ch_values(ci).Replace(vbCrLf, "")
                                        chvalue = ch_values(ci).Split("|")
                                        list1 = chvalue(1)
                                        list2 = chvalue(0).Replace(vbLf, "")
                                        conform &= "<asp:ListItem Value=""" + list2 + """>" + list1 + "</asp:ListItem>" + vbCrLf
                                    Else
                                        MessageBox.Show("多选框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                conform += "</asp:CheckBoxList>" + vbCrLf
                            End If
                            ' Tested after checkValue and assigned with '=', so when both
                            ' checkValue and checkTable are set the inline items are discarded and
                            ' an empty table-backed list remains.
                            If dt.Rows(i)("checkTable") <> "" Then
                                conform = "<asp:CheckBoxList ID=""" + dt.Rows(i)("Field") + """ runat=""server"" RepeatColumns=""4"" RepeatDirection=""Horizontal"">" + vbCrLf
                                conform += "</asp:CheckBoxList>" + vbCrLf
                            End If
                    End Select
                    ' Each field becomes two table rows. The first holds the caption and a span
                    ' whose id is lbl_ plus the control's client ID; the generated scripts later
                    ' rewrite that span with error or success text.
                    str_form += "<tr><td align='left'><b>" + dt.Rows(i)("caption") + ":</b>  </td><td align='left'><span id=""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """ class=""lblnormal"">"
                    ' jsnull marks the label as required, and the same flag drives the required
                    ' checks in both scripts.
                    If dt.Rows(i)("jsnull") = True Then
                        str_form += "[必填]"
                    End If
                    str_form += "</span>   </td></tr>" + vbCrLf
                    ' The second row holds the control cell and the tip in grey. It is written
                    ' even when conform is empty.
                    str_form += "<tr><td align='left'>" + conform + "  </td><td align='left' valign='top'><font color='#666666'>" + dt.Rows(i)("tip") + "</font>   </td></tr>" & vbCrLf
                End If
            Next


            ' The form markup goes into both templates.
            tempasp = tempasp.Replace("{form}", str_form)
            tempaspCs = tempaspCs.Replace("{form}", str_form)

            ' str_js collects the body of the submit-time check. Each failing test writes a
            ' message into the field's label span, focuses the field and returns false, so only
            ' the first failing test in row order is reported.
            Dim str_js As String = ""

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Checks are gated by js alone, independent of FormShow. Per field they run in
                ' this order: required, integer, date, money, email, URL.
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then  '如果需要非空判断，如果是html编辑器加入！=""判断
                        ' Plain controls are read through document.aspnetForm by client ID, while
                        ' FCKeditor fields are read through
                        ' FCKeditorAPI.GetInstance(...).GetXHTML(true). The same split decides how
                        ' the field is focused below.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value==''){" + vbCrLf
                        Else
                            str_js += "  if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf
                        End If
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""必填！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        Else
                            str_js += "     FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').Focus();" & vbCrLf
                        End If

                        str_js += "     return false; " & vbCrLf
                        str_js += "  }" & vbCrLf
                    End If
                    ' Like "*int*" matches any Type containing int, so int, bigint, smallint and
                    ' tinyint all get the integer check. datetime does not contain that sequence
                    ' and is matched exactly below.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        ' The value!='' guard lets every format check pass on an empty value, so
                        ' only jsnull rejects blanks. isInteger and the other is* functions are
                        ' called by name and must be available to the generated page.
                        str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value!=''&&!isInteger(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value)){" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""数字格式不正确！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        str_js += "     return false; " & vbCrLf

                        str_js += "  }" & vbCrLf

                    End If
                    ' datetime and money need an exact match of the Type text, unlike the integer
                    ' pattern.
                    If dt.Rows(i)("Type") = "datetime" Then
                        str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value!=''&&!isDateTime(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value)){" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""日期格式不正确！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        str_js += "     return false; " & vbCrLf

                        str_js += "  }" & vbCrLf

                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value!=''&&!isMoney(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value)){" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""货币格式不正确！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        str_js += "     return false; " & vbCrLf

                        str_js += "  }" & vbCrLf

                    End If
                    ' Email and URL checks come from their own flags rather than from Type, so
                    ' they can be combined with any column type.
                    If dt.Rows(i)("jsEmail") = True Then
                        str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value!=''&&!ismail(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value)){" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""邮箱格式不正确！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        str_js += "     return false; " & vbCrLf

                        str_js += "  }" & vbCrLf

                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        str_js += "  if(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value!=''&&!IsURL(document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".value)){" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).innerHTML=""网址格式不正确！"";" + vbCrLf
                        str_js += "     document.getElementById(""lbl_ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """).className=""lblerror"";" + vbCrLf
                        str_js += "     document.aspnetForm.ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + ".focus();" + vbCrLf
                        str_js += "     return false; " & vbCrLf

                        str_js += "  }" & vbCrLf

                    End If
                End If
            Next

            ' The submit script goes into both templates at {check_js}.
            tempasp = tempasp.Replace("{check_js}", str_js)
            tempaspCs = tempaspCs.Replace("{check_js}", str_js)

            ' changejs holds fragments for a per-field change handler. Each block compares obj
            ' with a field's client ID and reads text1, names the template's surrounding function
            ' must supply. It then writes an error message with class lblerror, or 正确！ with class
            ' lblright, into the label.
            Dim changejs As String = ""


            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        ' For FCKeditor fields the required block is emitted as JavaScript
                        ' comments, so those editors get no live required check; only the submit
                        ' check covers them.
                        If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                            changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                            changejs += "  	   if(text1.value==""""){" + vbCrLf
                            changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" + vbCrLf
                            changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                            changejs += "  	   }else{" + vbCrLf
                            changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                            changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                            changejs += "  	   }" + vbCrLf
                            changejs += "  	}" + vbCrLf
                        Else
                            '20110728屏蔽
                            changejs += "  //if(FCKeditorAPI.GetInstance('ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + "').GetXHTML(true)==''){" + vbCrLf
                            changejs += "  	   //if(text1.value==""""){" + vbCrLf
                            changejs += "  	   //document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" + vbCrLf
                            changejs += "  	   //document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                            changejs += "  	   //}else{" + vbCrLf
                            changejs += "  	   //document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                            changejs += "  	   //document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                            changejs += "  	   //}" + vbCrLf
                            changejs += "  	//}" + vbCrLf
                        End If
                    End If
                    ' A field with several flags gets several blocks with the same obj test, run
                    ' one after another, so the last matching block decides what the label finally
                    ' shows.
                    If dt.Rows(i)("Type") Like "*int*" Then
                        changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        changejs += "  	   if(text1.value!=''&&!isInteger(text1.value)){" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""数字格式不正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        changejs += "  	   }else{" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        changejs += "  	   }" + vbCrLf
                        changejs += "  	}" + vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "datetime" Then
                        changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        changejs += "  	   if(text1.value!=''&&!isDateTime(text1.value)){" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""日期格式不正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        changejs += "  	   }else{" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        changejs += "  	   }" + vbCrLf
                        changejs += "  	}" + vbCrLf
                    End If
                    If dt.Rows(i)("Type") = "money" Then
                        changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        changejs += "  	   if(text1.value!=''&&!isMoney(text1.value)){" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""货币格式不正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        changejs += "  	   }else{" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        changejs += "  	   }" + vbCrLf
                        changejs += "  	}" + vbCrLf
                    End If
                    If dt.Rows(i)("jsEmail") = True Then
                        changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        changejs += "  	   if(text1.value!=''&&!ismail(text1.value)){" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""邮箱格式不正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        changejs += "  	   }else{" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        changejs += "  	   }" + vbCrLf
                        changejs += "  	}" + vbCrLf
                    End If
                    If dt.Rows(i)("jsurl") = True Then
                        changejs += "  if(obj==""ctl00_ContentPlaceHolder1_" + dt.Rows(i)("Field") + """){" + vbCrLf
                        changejs += "  	   if(text1.value!=''&&!IsURL(text1.value)){" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""网址格式不正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblerror"";" + vbCrLf
                        changejs += "  	   }else{" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" + vbCrLf
                        changejs += "  	   document.getElementById(""lbl_""+obj).className=""lblright"";" + vbCrLf
                        changejs += "  	   }" + vbCrLf
                        changejs += "  	}" + vbCrLf
                    End If
                End If
            Next

            ' The remaining placeholders are filled from the class's other create methods. Each is
            ' called separately for the page and again for the code-behind.
            tempasp = tempasp.Replace("{change_js}", changejs)
            tempasp = tempasp.Replace("{tablename}", dt.TableName)
            tempasp = tempasp.Replace("{setControlValue}", createSetControlValue())
            tempasp = tempasp.Replace("{组合框初始化}", createInitCombox())
            tempasp = tempasp.Replace("{js}", CreateJS())
            tempasp = tempasp.Replace("{aspcode}", createAddEditCode())
            tempasp = tempasp.Replace("{pic_deal}", createPictureDeal())


            ' Mirrors the page substitutions in the same order; editing one list without the other
            ' makes the two files differ.
            tempaspCs = tempaspCs.Replace("{change_js}", changejs)
            tempaspCs = tempaspCs.Replace("{tablename}", dt.TableName)
            tempaspCs = tempaspCs.Replace("{setControlValue}", createSetControlValue())
            tempaspCs = tempaspCs.Replace("{组合框初始化}", createInitCombox())
            tempaspCs = tempaspCs.Replace("{js}", CreateJS())
            tempaspCs = tempaspCs.Replace("{aspcode}", createAddEditCode())
            tempaspCs = tempaspCs.Replace("{pic_deal}", createPictureDeal())

            ' An empty path skips writing, but the generated text is still returned.
            If path <> "" Then
                Dim sw As StreamWriter
                ' Creates or overwrites aspfile.aspx inside path (append is False), encoded as
                ' gb2312 however the templates were read.
                sw = New StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(tempasp)
                sw.Close()
                ' The code-behind is written next to it as aspfile.aspx.cs with the same encoding.
                ' If the first write succeeds and this one throws, the .aspx stays on disk while
                ' the Catch returns an empty string.
                sw = New StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(tempaspCs)
                sw.Close()
            End If

            ' The returned text joins the page and its code-behind with a blank line.
            createFormWeb2masterBBS = tempasp & vbCrLf & vbCrLf & tempaspCs

        Catch ex As Exception
            ' Failures surface only as a message box with the exception text. Callers just see an
            ' empty string and cannot tell which step failed.
            MessageBox.Show(ex.Message)
            createFormWeb2masterBBS = ""
        End Try

    End Function


End Class
