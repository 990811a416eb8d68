' Builds the text of an ASP.NET add/edit page by reading two template files from the application's
' startup folder and filling their placeholders from the rows of dt. createFormWeb2 makes three
' passes over the same rows: one builds the HTML table of input controls, one the submit-time
' JavaScript checks, and one the per-field change checks. It then appends the code-behind template
' and fills the remaining placeholders with strings returned by other methods of the class. The
' markup placeholders are replaced before the code-behind text is appended, so only the later
' replacements reach both parts. Any exception ends the whole build with a message box and an
' empty result.
#Region "Imports"

Imports MySql.Data.MySqlClient
Imports System.Data.OracleClient
Imports System.IO
Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports System.Text

#End Region

Partial Public Class clsCsharp

    ''' <summary>
    ''' Returns the filled markup template followed by the filled code-behind template as one
    ''' string. Each row of dt is read by column name (Field, EditType, caption, js, Type and
    ''' others). Field values go as they are into control IDs, JavaScript strings and handler names,
    ''' so they need to be usable as identifiers in all three. On any exception the caller gets an
    ''' empty string, not a partial page.
    ''' </summary>
    Function createFormWeb2() As String
        Try
            Dim fileString As String
            Dim sr As StreamReader
            Dim strform As String
            strform = ""
            ' The path is built from Application.StartupPath, so the C#-asp.net template folder
            ' must sit beside the executable. Encoding.Default reads the file in the system's ANSI
            ' code page, so templates saved in another encoding may come out garbled.
            sr = New StreamReader(Application.StartupPath & "\C#-asp.net\listAdd1.aspx", System.Text.Encoding.Default)
            fileString = ""
            fileString = sr.ReadToEnd()
            sr.Close()
            ' Only the markup text exists at this point. The code-behind is appended later and
            ' gets its own {tablename} replacement after that.
            fileString = fileString.Replace("{tablename}", dt.TableName)
            Dim istime As Boolean = False
            Dim isupload As Boolean = False
            Dim strtempForm As String
            Dim i As Integer
            Dim multistring As String
            strtempForm = ""
            ' First pass: one table row per row of dt whose FormShow is True. strtempForm is reset
            ' for each row, so an EditType not matched below still yields a row with the caption
            ' and label but an empty control cell.
            For i = 0 To dt.Rows.Count - 1
                strtempForm = ""
                If dt.Rows(i).Item("FormShow") = True Then
                    Select Case dt.Rows(i).Item("EditType").ToString()
                        Case "textbox"
                            multistring = ""
                            ' A multi flag only adds TextMode="MultiLine" to the plain TextBox. If
                            ' html or htmlEditorMini is also set, the TextBox is replaced anyway.
                            If dt.Rows(i).Item("multi") = True Then
                                multistring = " TextMode=""MultiLine"" "
                            End If
                            strtempForm = "<asp:TextBox ID=""" _
                            & dt.Rows(i).Item("Field") _
                            & """ " _
                            & multistring _
                            & " VALIDATIONGROUP=""add""  runat=""server"" class=""txtnormal"" onfocus=""setFocus('" _
                            & dt.Rows(i).Item("Field") _
                            & "')"" onblur=""inputBlur('" _
                            & dt.Rows(i).Item("Field") _
                            & "')"" onkeydown=""keyDown()""></asp:TextBox>" & vbCrLf
                            ' Assignment rather than append: a rich-text field gets an FCKeditor
                            ' control in place of the TextBox, using the Default toolbar.
                            If dt.Rows(i).Item("html") = True Then
                                strtempForm = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""Default""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            ' Checked after html, so when both flags are set the mini-toolbar
                            ' editor overwrites the Default one.
                            If dt.Rows(i).Item("htmlEditorMini") = True Then
                                strtempForm = "<FCKeditorV2:FCKeditor ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" Width=""600px"" Height=""300px"" EnableSourceXHTML=""true"" EnableXHTML=""true"" ToolbarSet=""mini""></FCKeditorV2:FCKeditor>" & vbCrLf
                            End If
                            ' Appended after the chosen control. Adds a server-side file input,
                            ' upload and delete buttons, and a hidden Image control, all named
                            ' after the field. The OnClick values Button_upload_<Field>_Click and
                            ' Button_delete_<Field>_Click name methods that must exist in the
                            ' code-behind for the page to compile.
                            If dt.Rows(i).Item("upload") = True Then
                                strtempForm += "<input id=""FileUpload_" _
                                & dt.Rows(i).Item("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                strtempForm += "<asp:Button ID=""Button_upload_" & dt.Rows(i).Item("Field") _
                                & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i).Item("Field") & "_Click"" Text=""上传图片"" />" & vbCrLf
                                strtempForm += "<asp:Button ID=""Button_delete_" & dt.Rows(i).Item("Field") _
                                & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i).Item("Field") & "_Click"" Text=""删除图片"" />" & vbCrLf
                                strtempForm += "<br /><asp:Image ID=""Image_" & dt.Rows(i).Item("Field") _
                                & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If
                            ' Emits controls with the same IDs and handler names as the image
                            ' upload block; only the button captions differ.
                            If dt.Rows(i).Item("uploadVedio") = True Then
                                strtempForm += "<input id=""FileUpload_" _
                                & dt.Rows(i).Item("Field") & """ type=""file"" runat=""server"" />" & vbCrLf
                                strtempForm += "<asp:Button ID=""Button_upload_" & dt.Rows(i).Item("Field") _
                                 & """ runat=""server"" OnClick=""Button_upload_" & dt.Rows(i).Item("Field") & "_Click"" Text=""上传"" />" & vbCrLf
                                strtempForm += "<asp:Button ID=""Button_delete_" & dt.Rows(i).Item("Field") _
                                 & """ runat=""server"" OnClick=""Button_delete_" & dt.Rows(i).Item("Field") & "_Click"" Text=""删除"" />" & vbCrLf
                                strtempForm += "<br /><asp:Image ID=""Image_" & dt.Rows(i).Item("Field") _
                                & """ runat=""server"" Visible=""false"" VSPACE=""10"" Width=""450px"" />" & vbCrLf
                            End If

                        Case "combox"

                            ' An empty comboxTable means the items come from the static
                            ' comboxValue text. Otherwise the DropDownList is written with no
                            ' items in markup.
                            If dt.Rows(i).Item("comboxTable") = "" Then
                                strtempForm = _
                                vbCrLf & "<asp:DropDownList ID=""" _
                                    & dt.Rows(i).Item("Field") _
                                    & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('" _
                                    & dt.Rows(i).Item("Field") _
                                    & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                ' Trim drops leading and trailing whitespace and line breaks, so a
                                ' trailing newline in comboxValue does not produce an extra empty
                                ' item.
                                Dim com As String = Trim(dt.Rows(i).Item("comboxValue"))
                                ' The string vbCrLf is passed where Split expects characters, so
                                ' only its first character, the carriage return, is used as
                                ' separator. Every line after the first therefore keeps a leading
                                ' line feed, which the Chr(10) removals below strip off.
                                Dim item() As String = com.Split(vbCrLf)
                                Dim value As String
                                Dim showtext As String
                                Dim items() As String
                                Dim z As Integer
                                For z = 0 To item.Length - 1
                                    ' A line is accepted only if a pipe appears after at least one
                                    ' character, once line feeds are ignored. Example: "1|A" &
                                    ' vbCrLf & "2|B" splits into "1|A" and Chr(10) & "2|B". The
                                    ' second has its pipe at index 1, so it passes and yields
                                    ' value "2" and text "B". A line such as "|B" or "B" is
                                    ' rejected.
                                    If item(z).Replace(Chr(10), "").IndexOf("|") > 0 Then
                                        item(z) = item(z).Replace(vbCrLf, "")
                                        items = item(z).Split("|")
                                        ' Only the first two pipe-separated parts are used;
                                        ' "1|A|x" gives value "1" and text "A". The value comes
                                        ' before the pipe and the shown text after it.
                                        showtext = items(1)
                                        value = items(0).Replace(Chr(10), "")
                                        strtempForm = strtempForm & "<asp:ListItem Value=""" & value & """>" & showtext & "</asp:ListItem>" & vbCrLf
                                    Else
                                        ' A malformed line shows a modal warning naming the field
                                        ' and is then skipped. Generation continues with the next
                                        ' line, so the list is written without that item.
                                        MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                strtempForm = strtempForm & "</asp:DropDownList>" & vbCrLf
                            Else
                                ' For a table-driven combo box the markup holds only an empty
                                ' DropDownList with the same ID and event attributes as the static
                                ' variant.
                                strtempForm = _
                                vbCrLf & "<asp:DropDownList ID=""" _
                                   & dt.Rows(i).Item("Field") _
                                    & """ STYLE=""z-index: 101;"" runat=""server"" VALIDATIONGROUP=""add""  onblur=""inputBlur('" _
                                    & dt.Rows(i).Item("Field") _
                                    & "')"" onkeydown=""keyDown()""></asp:DropDownList>" & vbCrLf
                            End If
                        Case "listbox"

                            ' Same static-versus-table split as the combo box, keyed on listTable
                            ' and listValue.
                            If dt.Rows(i).Item("listTable") = "" Then
                                strtempForm = _
                                vbCrLf & "<asp:ListBox ID=""" _
                                    & dt.Rows(i).Item("Field") _
                                    & """ runat=""server"" onblur=""inputBlur('" _
                                    & dt.Rows(i).Item("Field") _
                                    & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                ' Unlike comboxValue, listValue is not trimmed. A trailing newline
                                ' therefore leaves a final piece holding just a line feed, which
                                ' has no pipe and raises the format warning.
                                Dim com As String = dt.Rows(i).Item("listValue")
                                Dim item() As String = com.Split(vbCrLf)
                                Dim value As String
                                Dim showtext As String
                                Dim items() As String
                                Dim z As Integer
                                For z = 0 To item.Length - 1
                                    If item(z).Replace(Chr(10), "").IndexOf("|") > 0 Then
                                        item(z) = item(z).Replace(vbCrLf, "")
                                        items = item(z).Split("|")
                                        showtext = items(1)
                                        value = items(0).Replace(Chr(10), "")
                                        strtempForm = strtempForm & "<asp:ListItem Value=""" & value & """>" & showtext & "</asp:ListItem>" & vbCrLf
                                    Else
                                        MessageBox.Show("列表框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                strtempForm = strtempForm & "</asp:ListBox>" & vbCrLf
                            Else
                                ' The table-driven ListBox is emitted as an empty open/close pair.
                                strtempForm = _
                                "<asp:ListBox ID=""" _
                                   & dt.Rows(i).Item("Field") _
                                    & """ runat=""server"" onblur=""inputBlur('" _
                                    & dt.Rows(i).Item("Field") _
                                      & "')"" onkeydown=""keyDown()"">" & vbCrLf
                                strtempForm = strtempForm & "</asp:ListBox>" & vbCrLf
                            End If
                        Case "optionbox"
                            ' Radio options always come from the static optionValue text; there is
                            ' no table-driven variant. The same carriage-return split and pipe
                            ' rule apply as for the combo box.
                            Dim com As String = dt.Rows(i).Item("optionValue")
                            Dim item() As String = com.Split(vbCrLf)
                            Dim value As String
                            Dim showtext As String
                            Dim items() As String
                            Dim z As Integer
                            strtempForm = _
                                 "<asp:RadioButtonList ID=""" _
                                    & dt.Rows(i).Item("Field") _
                                     & """ runat=""server"" onblur=""inputBlur('" _
                                    & dt.Rows(i).Item("Field") _
                                        & "')"" onkeydown=""keyDown()"">" & vbCrLf
                            ' GetUpperBound(0) is the last index, the same bound as Length - 1 in
                            ' the other loops.
                            For z = 0 To item.GetUpperBound(0)
                                If item(z).Replace(Chr(10), "").IndexOf("|") > 0 Then
                                    item(z) = item(z).Replace(vbCrLf, "")
                                    items = item(z).Split("|")
                                    showtext = items(1)
                                    value = items(0).Replace(Chr(10), "")
                                    ' Radio items are concatenated without line breaks between
                                    ' them, unlike the other list controls.
                                    strtempForm = strtempForm & "<asp:ListItem Value=""" & value & """>" & showtext & "</asp:ListItem>"
                                Else
                                    MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next
                            strtempForm = strtempForm & "</asp:RadioButtonList>" & vbCrLf
                        Case "checkbox"
                            ' Stays empty when neither checkValue nor checkTable is set, which
                            ' leaves the control cell blank.
                            strtempForm = ""

                            ' The static CheckBoxList lays items out four per row horizontally
                            ' and, unlike the other controls, carries no onblur or onkeydown
                            ' handlers.
                            If dt.Rows(i).Item("checkValue") <> "" Then
                                Dim com As String = dt.Rows(i).Item("checkValue")
                                Dim item() As String = com.Split(vbCrLf)
                                Dim value As String
                                Dim showtext As String
                                Dim items() As String
                                strtempForm = _
                                    "<asp:CheckBoxList ID=""" _
                                    & dt.Rows(i).Item("Field") _
                                    & """ runat=""server""  RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                Dim z As Integer
                                For z = 0 To item.Length - 1
                                    If item(z).Replace(Chr(10), "").IndexOf("|") > 0 Then
                                        item(z) = item(z).Replace(vbCrLf, "")
                                        items = item(z).Split("|")
                                        showtext = items(1)
                                        value = items(0).Replace(Chr(10), "")
                                        strtempForm = strtempForm & "<asp:ListItem Value=""" & value & """>" & showtext & "</asp:ListItem>" & vbCrLf
                                    Else
                                        MessageBox.Show("多选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                Next
                                strtempForm = strtempForm & "</asp:CheckBoxList>" & vbCrLf
                            End If
                            ' Checked after the static branch and assigned with =, so a non-empty
                            ' checkTable discards any items built from checkValue and leaves an
                            ' empty CheckBoxList.
                            If dt.Rows(i).Item("checkTable") <> "" Then
                                strtempForm = "<asp:CheckBoxList ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" RepeatColumns=""4"" RepeatDirection=""Horizontal"">" & vbCrLf
                                strtempForm = strtempForm & "</asp:CheckBoxList>" & vbCrLf
                            End If
                    End Select
                    ' Each row has three cells: caption, control, and a span with ID lbl_<Field>
                    ' and class lblnormal. Both generated scripts find that span by this ID to
                    ' show error or success text, so the ID format must match the JavaScript
                    ' below.
                    strform += "<tr><td align=right> " & dt.Rows(i).Item("caption") & ":   </td><td align=left> " & strtempForm & "   </td><td align=left> <span id=""lbl_" & dt.Rows(i).Item("Field") & """ class=""lblnormal"">"
                    ' The tip and, for required fields, a fixed marker start out as the span's
                    ' content. The scripts replace that content when they show a result.
                    If dt.Rows(i).Item("tip") <> "" Then
                        strform += dt.Rows(i).Item("tip")
                    End If
                    If dt.Rows(i).Item("jsnull") = True Then
                        strform += "[必填]"
                    End If
                    strform += "</span>   </td></tr>" & vbCrLf
                End If
            Next
            ' The {form} placeholder is filled only in the markup, before the code-behind is
            ' appended.
            fileString = fileString.Replace("{form}", strform)
            '生成前台js
            Dim strjs As String
            strjs = ""
            ' Second pass: builds the body of the submit-time check for rows with js set, whether
            ' or not FormShow is set. Each failing check writes an error into the field's label,
            ' focuses the field and returns false. So only the first failing check, in row order,
            ' is reported per submit.
            For i = 0 To dt.Rows.Count - 1

                If dt.Rows(i).Item("js") = True Then
                    If dt.Rows(i).Item("jsnull") = True Then
                        ' Plain inputs are read through document.form1.<Field>.value, so the page
                        ' form must be named form1. Rich-text fields are read through
                        ' FCKeditorAPI.GetInstance(<Field>).GetXHTML(true) instead.
                        If dt.Rows(i).Item("html") = False And dt.Rows(i).Item("htmlEditorMini") = False Then
                            strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value==''){" & vbCrLf
                        Else
                            strjs += "  if(FCKeditorAPI.GetInstance('" & dt.Rows(i).Item("Field") & "').GetXHTML(true)==''){" & vbCrLf
                        End If
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""必填！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        If dt.Rows(i).Item("html") = False And dt.Rows(i).Item("htmlEditorMini") = False Then
                            strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        Else
                            strjs += "     FCKeditorAPI.GetInstance('" & dt.Rows(i).Item("Field") & "').Focus();" & vbCrLf
                        End If
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If
                    ' Like with * wildcards is a substring match on the column type, so "int",
                    ' "bigint" and "smallint" all get the integer check. The format checks below
                    ' run only when the value is non-empty, so optional fields may be left blank.
                    If dt.Rows(i).Item("Type") Like "*int*" Then
                        strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value!=''&&!isInteger(document.form1." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""数字格式不正确！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If
                    ' datetime and money use exact equality on Type, unlike the wildcard integer
                    ' test. The emitted code calls isDateTime, isMoney, ismail, IsURL and
                    ' isInteger, which must be defined in the page's own script.
                    If dt.Rows(i).Item("Type") = "datetime" Then
                        strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value!=''&&!isDateTime(document.form1." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""日期格式不正确！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If
                    If dt.Rows(i).Item("Type") = "money" Then
                        strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value!=''&&!isMoney(document.form1." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""货币格式不正确！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If
                    ' The e-mail and URL checks depend on their own flags, not on Type, so one
                    ' field can receive several independent checks in sequence.
                    If dt.Rows(i).Item("jsEmail") = True Then
                        strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value!=''&&!ismail(document.form1." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""邮箱格式不正确！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If
                    If dt.Rows(i).Item("jsurl") = True Then
                        strjs += "  if(document.form1." & dt.Rows(i).Item("Field") & ".value!=''&&!IsURL(document.form1." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).innerHTML=""网址格式不正确！"";" & vbCrLf
                        strjs += "     document.getElementById(""lbl_" & dt.Rows(i).Item("Field") & """).className=""lblerror"";" & vbCrLf
                        strjs += "     document.form1." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strjs += "     return false; " & vbCrLf
                        strjs += "  }" & vbCrLf
                    End If

                End If
            Next
            ' Fills {check_js} in the markup only, as with {form}.
            fileString = fileString.Replace("{check_js}", strjs)
            '生成change_js

            Dim strjs2 As String
            strjs2 = ""
            ' Third pass: builds per-field blocks that run when a single field is checked. Each
            ' block compares obj with the field name and reads text1.value, so the template code
            ' around {change_js} must define obj and text1. Every block sets the label either to
            ' an error message with class lblerror or to a success message with class lblright.
            For i = 0 To dt.Rows.Count - 1

                If dt.Rows(i).Item("js") = True Then
                    If dt.Rows(i).Item("jsnull") = True Then
                        ' Only plain inputs get a live required-field block.
                        If dt.Rows(i).Item("html") = False And dt.Rows(i).Item("htmlEditorMini") = False Then
                            strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                            strjs2 += "  " & vbTab & "   if(text1.value==""""){" & vbCrLf
                            strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                            strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   }" & vbCrLf
                            strjs2 += "  " & vbTab & "}" & vbCrLf
                        Else
                            ' For rich-text fields every emitted line starts with //, so the block
                            ' is present in the page as JavaScript comments and never runs.
                            strjs2 += "  //if(FCKeditorAPI.GetInstance('" & dt.Rows(i).Item("Field") & "').GetXHTML(true)==''){" & vbCrLf
                            strjs2 += "  " & vbTab & "   //if(text1.value==""""){" & vbCrLf
                            strjs2 += "  " & vbTab & "   //document.getElementById(""lbl_""+obj).innerHTML=""必填！"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   //document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   //}else{" & vbCrLf
                            strjs2 += "  " & vbTab & "   //document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   //document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                            strjs2 += "  " & vbTab & "   //}" & vbCrLf
                            strjs2 += "  " & vbTab & "//}" & vbCrLf
                        End If
                    End If
                    ' These blocks mirror the submit checks but do not return or focus. All blocks
                    ' for a field run in the order emitted, and each one writes to the same label.
                    If dt.Rows(i).Item("Type") Like "*int*" Then
                        strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                        strjs2 += "  " & vbTab & "   if(text1.value!=''&&!isInteger(text1.value)){" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""数字格式不正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }" & vbCrLf
                        strjs2 += "  " & vbTab & "}" & vbCrLf
                    End If
                    If dt.Rows(i).Item("Type") = "datetime" Then
                        strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                        strjs2 += "  " & vbTab & "   if(text1.value!=''&&!isDateTime(text1.value)){" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""日期格式不正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }" & vbCrLf
                        strjs2 += "  " & vbTab & "}" & vbCrLf
                    End If
                    If dt.Rows(i).Item("Type") = "money" Then
                        strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                        strjs2 += "  " & vbTab & "   if(text1.value!=''&&!isMoney(text1.value)){" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""货币格式不正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }" & vbCrLf
                        strjs2 += "  " & vbTab & "}" & vbCrLf
                    End If
                    If dt.Rows(i).Item("jsEmail") = True Then
                        strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                        strjs2 += "  " & vbTab & "   if(text1.value!=''&&!ismail(text1.value)){" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""邮箱格式不正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }" & vbCrLf
                        strjs2 += "  " & vbTab & "}" & vbCrLf
                    End If
                    If dt.Rows(i).Item("jsurl") = True Then
                        strjs2 += "  if(obj==""" & dt.Rows(i).Item("Field") & """){" & vbCrLf
                        strjs2 += "  " & vbTab & "   if(text1.value!=''&&!IsURL(text1.value)){" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""网址格式不正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblerror"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }else{" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).innerHTML=""正确！"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   document.getElementById(""lbl_""+obj).className=""lblright"";" & vbCrLf
                        strjs2 += "  " & vbTab & "   }" & vbCrLf
                        strjs2 += "  " & vbTab & "}" & vbCrLf
                    End If

                End If
            Next
            ' Last markup-only placeholder. Everything after this line works on the combined
            ' markup and code-behind text.
            fileString = fileString.Replace("{change_js}", strjs2)
            '生成后台所有代码
            sr = New StreamReader(Application.StartupPath & "\C#-asp.net\listAdd1.aspx.cs", System.Text.Encoding.Default)

            ' The code-behind template is appended after two blank lines, so the result is the
            ' markup and the C# code in one string.
            fileString = fileString & vbCrLf & vbCrLf & sr.ReadToEnd()
            sr.Close()
            ' Runs a second time so the code-behind gets the table name too. The markup
            ' occurrences were already replaced at the start.
            fileString = fileString.Replace("{tablename}", dt.TableName)
            ' The remaining placeholders are filled from the strings returned by other methods of
            ' this class, in this order, across both parts. Each method is called even if its
            ' placeholder does not appear in either template.
            fileString = fileString.Replace("{setControlValue}", createSetControlValue())
            fileString = fileString.Replace("{组合框初始化}", createInitCombox())
            fileString = fileString.Replace("{js}", CreateJS())
            fileString = fileString.Replace("{aspcode}", createAddEditCode())
            fileString = fileString.Replace("{pic_deal}", createPictureDeal())
            Return fileString
        Catch ex As Exception
            ' Any failure, such as a missing template file, a DBNull in a compared column or a bad
            ' index, lands here. It is shown in a message box and the method returns an empty
            ' string.
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function

End Class
