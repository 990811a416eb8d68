Imports System.Data
Imports System.Drawing.Color
Public Class clsAspnet
    ''' <summary>
    ''' Column metadata that every method here walks row by row. Each row describes one database
    ''' column through fields such as Field, Type, Key, caption, tip, EditType and Boolean flags
    ''' (add, edit, view, js, jsnull, FormShow and others). dt.TableName is the table name written
    ''' into every generated SQL statement, so dt must be set before any method is called.
    ''' </summary>
    Public dt As DataTable
    ''' <summary>
    ''' Only createInsert reads this. The value "access" gives non-text datetime columns #
    ''' delimiters; any other value splices those columns in bare, like numbers.
    ''' </summary>
    Public databaseType As String

    '获取检索的查询字段,有且只有一个
    Public Function getSeekby() As String
        ' Starts empty, so a table with no flagged row returns "". The loop stops at the first row
        ' whose seekby flag is set, so when several rows are flagged only the earliest row's Field
        ' is returned.
        getSeekby = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("seekby") = True Then
                getSeekby = dt.Rows(i).Item("Field")
                Exit For
            End If
        Next
    End Function

    '获取检索的排序字段,有且只有一个
    Public Function getOrderby() As String
        ' Same scan as getSeekby but on the orderby flag: "" when nothing is flagged, otherwise
        ' the Field of the first flagged row.
        getOrderby = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("orderby") = True Then
                getOrderby = dt.Rows(i).Item("Field")
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds a client-side function saveIt for the form createForm emits, which is named pub_topic
    ''' and calls saveIt on submit. Only rows with js set get checks, in row order. The first check
    ''' that fails alerts, focuses the field and returns false, which cancels submission. The checks
    ''' call the helpers isInteger, isDateTime, isMoney, ismail and IsURL by name, so the page must
    ''' supply them.
    ''' </summary>
    Public Function CreateJS() As String
        Dim i As Integer
        Dim strReturn As String
        Try
            strReturn = ""
            strReturn = strReturn & "<script language=javascript>" & vbCrLf
            strReturn = strReturn & "<!--" & vbCrLf
            strReturn = strReturn & "function saveIt(){" & vbCrLf
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("js") = True Then
                    ' Rich-text fields post through a hidden input while the user edits in an
                    ' editor iframe. The editor's HTML is copied into that input first, so the
                    ' emptiness test below sees the edited content rather than the hidden input's
                    ' old value.
                    If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                        strReturn = strReturn & "  document.pub_topic." & dt.Rows(i).Item("Field") & ".value = eWebEditor.getHTML();" + vbCrLf
                    End If
                    ' jsnull marks a required field. Its check is emitted before the format
                    ' checks, so an empty required field reports that it cannot be empty rather
                    ' than a format error.
                    If dt.Rows(i).Item("jsnull") = True Then
                        strReturn = strReturn & "  if(document.pub_topic." & dt.Rows(i).Item("Field") & ".value==''){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "不能为空！'); " & vbCrLf
                        ' Focus is skipped for editor fields because the input that holds their
                        ' value is hidden.
                        If dt.Rows(i).Item("html") = False And dt.Rows(i).Item("htmlEditorMini") = False Then
                            strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        End If
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                    ' The wildcard pattern matches any type name containing int, e.g. int, bigint,
                    ' smallint and tinyint, and all of them are sent to isInteger.
                    If dt.Rows(i).Item("Type") Like "*int*" Then
                        strReturn = strReturn & "  if(!isInteger(document.pub_topic." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "数字格式不正确！'); " & vbCrLf
                        strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                    ' The datetime and money checks need Type to equal those names exactly, so for
                    ' example smalldatetime or smallmoney columns get no client-side format check.
                    If dt.Rows(i).Item("Type") = "datetime" Then
                        strReturn = strReturn & "  if(!isDateTime(document.pub_topic." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "日期格式不正确！'); " & vbCrLf
                        strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                    If dt.Rows(i).Item("Type") = "money" Then
                        strReturn = strReturn & "  if(!isMoney(document.pub_topic." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "货币格式不正确！'); " & vbCrLf
                        strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                    ' The email and URL checks run only when the field is non-empty, so these
                    ' fields may be left blank unless jsnull also makes them required.
                    If dt.Rows(i).Item("jsEmail") = True Then
                        strReturn = strReturn & "  if(document.pub_topic." & dt.Rows(i).Item("Field") & ".value!=''&&!ismail(document.pub_topic." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "格式不正确！'); " & vbCrLf
                        strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                    If dt.Rows(i).Item("jsurl") = True Then
                        strReturn = strReturn & "  if(document.pub_topic." & dt.Rows(i).Item("Field") & ".value!=''&&!IsURL(document.pub_topic." & dt.Rows(i).Item("Field") & ".value)){" & vbCrLf
                        strReturn = strReturn & "     alert('" & dt.Rows(i).Item("caption") & "网址格式不正确！'); " & vbCrLf
                        strReturn = strReturn & "     document.pub_topic." & dt.Rows(i).Item("Field") & ".focus();" & vbCrLf
                        strReturn = strReturn & "     return false; " & vbCrLf
                        strReturn = strReturn & "  }" & vbCrLf
                    End If
                End If
            Next
            ' Reached only when every emitted check has passed, which lets the form submit.
            strReturn = strReturn & "  return true;" & vbCrLf
            strReturn = strReturn & "}" & vbCrLf
            strReturn = strReturn & "//-->" & vbCrLf
            strReturn = strReturn & "</script>" & vbCrLf
            Return strReturn
        Catch ex As Exception
            ' On failure the error goes to a message box and the function falls off its end,
            ' returning Nothing instead of a script string.
            MessageBox.Show(ex.StackTrace & vbCrLf & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    '创建表单
    Public Function createForm(ByVal modFlag As Boolean) As String
        Dim str, strReturn As String
        Dim i, j, k, m, p As Integer
        Dim jsprovinceFlag, jscityFlag As Boolean
        Dim strArray, tmpArray(), tmpArray3(), tmpArray4(), tmpArray5(), tmpArray6() As String
        Dim comboName, comboValue As String
        ' Builds the HTML form named pub_topic, with one table row for each row flagged FormShow.
        ' With modFlag True, the controls embed classic ASP snippets that pre-fill values from ASP
        ' variables named exactly like each Field; the code from createEditCode or
        ' createAddEditCode assigns those variables from the record. With modFlag False the
        ' controls start empty. The hidden action field posts the ASP variable tmp, which those
        ' generators set to "add" or "mod".
        strReturn = ""
        strReturn = strReturn & "<form name=""pub_topic"" id=""Form1"" method=""post"" runat=""server"" onsubmit=""return saveIt();"">" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            ' str collects the control markup for the current row and is reset for each row. An
            ' EditType that matches no Case below, such as the datetimepicker value dsInit
            ' assigns, leaves str empty, so the row shows a caption with no control.
            str = ""
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString
                    Case "textbox"
                        ' Multi-line rows become a textarea 4 rows high whose width in columns is
                        ' minLen. This branch adds no editor or upload widgets; only the
                        ' single-line branch below attaches them.
                        If dt.Rows(i).Item("multi") = True Then
                            If modFlag Then
                                ' The ASP part appends "" to the field variable, turning a Null
                                ' value into an empty string before it is HTML-encoded into the
                                ' textarea body.
                                str = "<textarea name=" & dt.Rows(i).Item("Field") & " cols=" & dt.Rows(i).Item("minLen") & " rows=4 id=" & dt.Rows(i).Item("Field") & "><%=Server.HTMLEncode(" & dt.Rows(i).Item("Field") & " & """")%></textarea>" & vbCrLf
                            Else
                                str = "<textarea name=" & dt.Rows(i).Item("Field") & " cols=" & dt.Rows(i).Item("minLen") & " rows=4 id=" & dt.Rows(i).Item("Field") & "></textarea>" & vbCrLf
                            End If
                        Else
                            ' Editor fields get a hidden input, which CreateJS fills from the
                            ' editor on submit. The editor iframe appended below receives the
                            ' field name as its id parameter.
                            If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                                If modFlag Then
                                    str = "<input type=""hidden"" name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value=""<%=Server.HTMLEncode(" & dt.Rows(i).Item("Field") & " & """")%>""/>" & vbCrLf
                                Else
                                    str = "<input type=""hidden"" name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value=''/>" & vbCrLf
                                End If
                            Else
                                If modFlag Then
                                    ' Plain text inputs use minLen as the display size and maxLen
                                    ' as maxlength. For example, minLen 30 and maxLen 50 give a
                                    ' box 30 characters wide that accepts at most 50.
                                    str = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=" & dt.Rows(i).Item("minLen") & " maxlength=" & dt.Rows(i).Item("maxLen") & "  value=""<%=Server.HTMLEncode(" & dt.Rows(i).Item("Field") & " & """")%>""/>" & vbCrLf
                                Else
                                    str = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=" & dt.Rows(i).Item("minLen") & " maxlength=" & dt.Rows(i).Item("maxLen") & "  value=''/>" & vbCrLf
                                End If
                            End If
                            ' html selects the standard editor style at 550 by 450, and
                            ' htmlEditorMini selects the mini style at 550 by 260.
                            If dt.Rows(i).Item("html") = True Then
                                str = str & "<br><iframe ID='eWebEditor' src='../ewebeditor/ewebeditor.asp?id=" & dt.Rows(i).Item("Field") & "&style=standard' frameborder=0 scrolling=no width=550 HEIGHT=450></iframe>"
                            End If
                            If dt.Rows(i).Item("htmlEditorMini") = True Then
                                str = str & "<br><iframe ID='eWebEditor' src='../ewebeditor/ewebeditor.asp?id=" & dt.Rows(i).Item("Field") & "&style=s_mini' frameborder=0 scrolling=no width=550 HEIGHT=260></iframe>"
                            End If
                            ' The upload and video widgets place an upload iframe (addpic.asp,
                            ' with upfolder=v for video) next to the text box, plus instructions
                            ' on allowed file types. The instructions tell users to put files over
                            ' 1M in /uppic or /Video by ftp and type the name in the box.
                            ' createDel later resolves that name under ../uppic or ../Video.
                            If dt.Rows(i).Item("upload") = True Then
                                str = str & "<SPAN id=upfilets></SPAN><br>"
                                str = str & "<IFRAME frameborder=0 scrolling=no NAME=tt src='addpic.asp' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                str = str & "<BR>" & vbCrLf
                                str = str & "注意:<BR>" & vbCrLf
                                str = str & "1、请上传*.jpg,*.gif,*.bmp格式的文件<BR>" & vbCrLf
                                str = str & "2、大于1M的文件请用ftp上传到网站的/uppic目录下，然后在上面的文本框中输入文件名" & vbCrLf
                            End If
                            If dt.Rows(i).Item("uploadVedio") = True Then
                                str = str & "<SPAN id=upfilets></SPAN><br>"
                                str = str & "<IFRAME frameborder=0 scrolling=no NAME=tt src='addpic.asp?upfolder=v' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                str = str & "<BR>" & vbCrLf
                                str = str & "注意:<BR>" & vbCrLf
                                str = str & "1、请上传*.wmv,*.asf,*.avi格式的文件<BR>" & vbCrLf
                                str = str & "2、大于1M的文件请用ftp上传到网站的/Video目录下，然后在上面的文本框中输入文件名" & vbCrLf
                            End If
                        End If
                    Case "combox"
                        ' A blank comboxTable means the options come from comboxValue, one
                        ' value|name entry per line. Otherwise comboxTable is emitted inside <% %>
                        ' as ASP statements, which must write the option tags themselves.
                        If dt.Rows(i).Item("comboxTable") = "" Then
                            str = vbCrLf & "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & ">" & vbCrLf
                            strArray = Trim(dt.Rows(i).Item("comboxValue"))
                            ' After the text is split on line breaks, an entry counts only if "|"
                            ' appears after at least one character. The value is the part before
                            ' the first pipe with any LF removed, so a leftover line feed never
                            ' reaches the value. The name is the second segment, and further
                            ' segments are dropped. Example: "1|A" gives value 1 and name A.
                            tmpArray = strArray.Split(vbCrLf)
                            For j = 0 To tmpArray.Length - 1
                                If tmpArray(j).IndexOf("|") > 0 Then
                                    tmpArray(j) = tmpArray(j).Replace(vbCrLf, "")
                                    tmpArray3 = tmpArray(j).Split("|")
                                    comboName = tmpArray3(1)
                                    comboValue = tmpArray3(0).Replace(vbLf, "")
                                    ' In edit mode each option carries an ASP test that writes "
                                    ' selected" when the field's current value equals this
                                    ' option's value.
                                    If modFlag Then
                                        str = str & "<option value='" & comboValue & "' <% if " & dt.Rows(i).Item("Field") & "=""" & comboValue & """ then response.write "" selected""%>>" & comboName & "</option>" & vbCrLf
                                    Else
                                        str = str & "<option value='" & comboValue & "'>" & comboName & "</option>" & vbCrLf
                                    End If
                                Else
                                    ' A malformed entry only raises a warning box naming the
                                    ' field. It is skipped, and the remaining entries are still
                                    ' processed.
                                    MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next
                            str = str & "</select>" & vbCrLf
                        Else
                            str = "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & ">" & vbCrLf
                            str = str & "<%" & dt.Rows(i).Item("comboxTable") & "%>" & vbCrLf
                            str = str & "</select>" & vbCrLf
                        End If
                        ' Province and city support is tracked across rows. The script block after
                        ' the table is emitted only when some js row is flagged jsprovince and
                        ' some js row is flagged jscity.
                        If dt.Rows(i).Item("js") = True And dt.Rows(i).Item("jsprovince") = True Then
                            jsprovinceFlag = True
                        End If
                        If dt.Rows(i).Item("js") = True And dt.Rows(i).Item("jscity") = True Then
                            jscityFlag = True
                        End If
                    Case "listbox"
                        ' Parsing works as for the combobox, but the list is four rows tall and
                        ' listValue is not trimmed first. A non-blank listTable is emitted with
                        ' <%=, so it must be an ASP expression that yields the option markup,
                        ' unlike comboxTable, which runs as statements.
                        If dt.Rows(i).Item("listTable") = "" Then
                            str = vbCrLf & "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=4>" & vbCrLf
                            strArray = dt.Rows(i).Item("listValue")
                            tmpArray4 = strArray.Split(vbCrLf)
                            For m = 0 To tmpArray4.Length - 1
                                If tmpArray4(m).IndexOf("|") > 0 Then
                                    tmpArray4(m) = tmpArray4(m).Replace(vbCrLf, "")
                                    tmpArray5 = tmpArray4(m).Split("|")
                                    comboName = tmpArray5(1)
                                    comboValue = tmpArray5(0).Replace(vbLf, "")
                                    If modFlag Then
                                        str = str & "<option value='" & comboValue & "' <% if " & dt.Rows(i).Item("Field") & "=""" & comboValue & """ then response.write "" selected""%>>"
                                        str = str & comboName & "</option>" & vbCrLf
                                    Else
                                        str = str & "<option value='" & comboValue & "'>" & comboName & "</option>" & vbCrLf
                                    End If
                                Else
                                    MessageBox.Show("列表框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next
                            str = str & "</select>" & vbCrLf
                        Else
                            str = "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=4>" & vbCrLf
                            str = str & "<%=" & dt.Rows(i).Item("listTable") & "%>" & vbCrLf
                            str = str & "</select>" & vbCrLf
                        End If
                    ' The radio buttons share the field name, so only one can be chosen. Entries
                    ' use the same value|name format, and in edit mode the button whose value
                    ' matches is written as checked. Each label is followed directly by the next
                    ' input, with no separator.
                    Case "optionbox"
                        strArray = dt.Rows(i).Item("optionValue")
                        tmpArray = strArray.Split(vbCrLf)
                        str = ""
                        For j = 0 To tmpArray.GetUpperBound(0)
                            If tmpArray(j).IndexOf("|") > 0 Then
                                tmpArray(j) = tmpArray(j).Replace(vbCrLf, "")
                                tmpArray3 = tmpArray(j).Split("|")
                                comboName = tmpArray3(1)
                                comboValue = tmpArray3(0).Replace(vbLf, "")
                                If modFlag Then
                                    str = str & "<input type=radio name=" & dt.Rows(i).Item("Field") & " value='" & comboValue & "' <% if " & dt.Rows(i).Item("Field") & "=""" & comboValue & """ then response.write "" checked"" %> />" & comboName
                                Else
                                    str = str & "<input type=radio name=" & dt.Rows(i).Item("Field") & " value='" & comboValue & "' />" & comboName
                                End If
                            Else
                                MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Next
                    ' The checkboxes share the field name, so the browser posts every ticked
                    ' value. The edit-mode snippet below expects the stored value to be a
                    ' comma-separated list.
                    Case "checkbox"
                        strArray = dt.Rows(i).Item("checkValue")
                        tmpArray6 = strArray.Split(vbCrLf)
                        str = ""
                        For k = 0 To tmpArray6.Length - 1
                            If tmpArray6(k).IndexOf("|") > 0 Then
                                tmpArray6(k) = tmpArray6(k).Replace(vbCrLf, "")
                                tmpArray3 = tmpArray6(k).Split("|")
                                comboName = tmpArray3(1)
                                comboValue = tmpArray3(0).Replace(vbLf, "")
                                If modFlag Then
                                    ' For each option, the emitted ASP removes &nbsp; from the
                                    ' stored value, splits it on commas and trims each part.
                                    ' tmpstr becomes " checked" at the first part equal to this
                                    ' option's value and is reset to "" before the next option.
                                    ' Example: a stored value of "1, 3" checks options 1 and 3
                                    ' only.
                                    str = str & "<%" & vbCrLf
                                    str = str & " tmpvar = Split(replace(" & dt.Rows(i).Item("Field") & ",""&nbsp;"",""""), "","")" & vbCrLf
                                    str = str & " tmpstr = """"" & vbCrLf
                                    str = str & " For i = 0 To UBound(tmpvar)" & vbCrLf
                                    str = str & "     If trim(tmpvar(i)) = """ & comboValue & """ Then" & vbCrLf
                                    str = str & "        tmpstr="" checked""" & vbCrLf
                                    str = str & "        Exit For" & vbCrLf
                                    str = str & "     End If" & vbCrLf
                                    str = str & " Next" & vbCrLf
                                    str = str & "%>" & vbCrLf
                                    str = str & "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" & comboValue & "' <%=tmpstr%> />" & comboName
                                Else
                                    str = str & "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" & comboValue & "' />" & comboName
                                End If
                            Else
                                MessageBox.Show("多选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Next

                End Select

                ' Each shown row is a caption cell plus a control cell. A tip is appended in grey
                ' brackets, and required (jsnull) rows get an asterisk. Examples: tip "max 50"
                ' with jsnull gives [*max 50]; no tip with jsnull gives [*]; no tip without jsnull
                ' adds nothing.
                strReturn = strReturn & "<tr>" & vbCrLf
                If dt.Rows(i).Item("tip") <> "" Then
                    If dt.Rows(i).Item("jsnull") = True Then
                        strReturn = strReturn & "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str & "&nbsp;&nbsp;<font color='#666666'>[*" & dt.Rows(i).Item("tip") & "]</font> </td>"
                    Else
                        strReturn = strReturn & "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str & "&nbsp;&nbsp;<font color='#666666'>[" & dt.Rows(i).Item("tip") & "]</font> </td>"
                    End If
                Else
                    If dt.Rows(i).Item("jsnull") = True Then
                        strReturn = strReturn & "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str & "&nbsp;&nbsp;<font color='#666666'>[*]</font>" & " </td>"
                    Else
                        strReturn = strReturn & "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str & " </td>"
                    End If
                End If
                strReturn = strReturn & vbCrLf & "</tr>" & vbCrLf
            End If
        Next
        Dim tmp(1) As String
        ' all.FindKey returns a two-element array. Element 0 is used as the key column name, and
        ' "无" in it means there is no key. Element 1 equal to "1" makes the generators quote the
        ' key as text.
        tmp = all.FindKey(dt)
        ' Only edit forms with a key post the key back, as a hidden field filled from the ASP
        ' variable of the same name. Both variants post action from the ASP variable tmp and url
        ' from the ASP variable url.
        If modFlag And tmp(0) <> "无" Then
            strReturn = strReturn & "<input type='submit' name='bt_submit' value='提交' /><input name=" & tmp(0) & " type=hidden value='<%=" & tmp(0) & "%>' /><input name='action' type='hidden' value='<%=tmp%>' /><input name=""url"" type=""hidden"" id=""url"" value=""<%=url%>""><input type='reset' name='bt_submit2' value='重置' />" & vbCrLf
        Else
            strReturn = strReturn & "<input type='submit' name='bt_submit' value='提交' /><input name='action' type='hidden' value='<%=tmp%>' /><input name=""url"" type=""hidden"" id=""url"" value=""<%=url%>""><input type='reset' name='bt_submit2' value='重置' />" & vbCrLf
        End If
        strReturn = strReturn & "</table>" & vbCrLf
        ' The emitted init call names the form fields province and city and ASP variables of the
        ' same names. The two flagged columns must therefore be called province and city for the
        ' lists to be linked.
        If jsprovinceFlag And jscityFlag Then
            strReturn = strReturn & "<SCRIPT SRC=""../js/province.js""></SCRIPT>" & vbCrLf
            strReturn = strReturn & "<script language=""javascript"">" & vbCrLf
            strReturn = strReturn & "//要在加入js/province.js" & vbCrLf
            strReturn = strReturn & "InitCitySelect(document.pub_topic.province,'<%=province%>',document.pub_topic.city,'<%=city%>');" & vbCrLf
            strReturn = strReturn & "</script>" & vbCrLf
        End If
        strReturn = strReturn & "</form>" & vbCrLf
        Return strReturn
    End Function

    '生成添加语句代码
    Private Function createAdd() As String
        ' Emits ADO code that adds a row through a recordset. It opens the table with cursor type
        ' 1 and lock type 3 (keyset, optimistic), calls AddNew, assigns every add-flagged column
        ' and calls Update. The generated code expects rs and conn to already exist on the page.
        Dim tmp, tmpField, tmpValue As String
        Dim i As Integer
        tmp = ""
        tmp = "   '''--下面是add语句start--" & vbCrLf
        ' The recordset is opened only so AddNew has something to append to, so reading a single
        ' row is enough.
        tmp = tmp & "   sql = ""select top 1 * from " & dt.TableName & """" & vbCrLf
        tmp = tmp & "   rs.Open sql,conn,1,3" & vbCrLf
        tmp = tmp & "   rs.AddNew" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Then
                ' A non-empty addValue is a fixed default. It is quoted as a string literal for
                ' char or text types and inserted as a raw VBScript expression otherwise. A blank
                ' addValue assigns the ASP variable named like the field. Example: varchar column
                ' author with addValue admin emits rs("author")="admin".
                If dt.Rows(i).Item("addValue") <> "" Then
                    If LCase(dt.Rows(i).Item("Type")) Like "*char*" Or LCase(dt.Rows(i).Item("Type")) Like "*text*" Then
                        tmp = tmp & "   rs(""" & dt.Rows(i).Item("Field") & """)=""" & dt.Rows(i).Item("addValue") & """" & vbCrLf
                    Else
                        tmp = tmp & "   rs(""" & dt.Rows(i).Item("Field") & """)=" & dt.Rows(i).Item("addValue") & vbCrLf
                    End If
                Else
                    tmp = tmp & "   rs(""" & dt.Rows(i).Item("Field") & """)=" & dt.Rows(i).Item("Field") & vbCrLf
                End If
            End If
        Next
        tmp = tmp & "   rs.Update" & vbCrLf
        tmp = tmp & "   rs.Close" & vbCrLf
        tmp = tmp & "   '''--下面是add语句end--" & vbCrLf
        Return tmp
    End Function

    '生成save语句代码
    Private Function createSave() As String
        Dim tmp As String
        Dim i As Integer
        Dim key(1) As String
        tmp = ""
        ' Emits code that opens one record by key and copies every edit-flagged ASP variable back
        ' into it. Without a key, the first row of the table is opened and overwritten.
        key = all.FindKey(dt)
        tmp = "   '''--下面是save语句start--" & vbCrLf
        If key(0) <> "无" Then
            If key(1) = "1" Then
                ' A text key is quoted and its single quotes are doubled. Example: key id gives
                ' sql = "select top 1 * from T where id='"&replace(id,"'","''")&"'". A numeric key
                ' is passed through clng instead.
                tmp = tmp & "   sql = ""select top 1 * from " & dt.TableName & " where " & key(0) & "='""&replace(" & key(0) & ",""'"",""''"")&""'""" & vbCrLf
            Else
                tmp = tmp & "   sql = ""select top 1 * from " & dt.TableName & " where " & key(0) & "=""&clng(" & key(0) & ")" & vbCrLf
            End If
        Else
            tmp = tmp & "   sql = ""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If
        tmp = tmp & "   rs.Open sql,conn,1,3" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   rs(""" & dt.Rows(i).Item("Field") & """)=" & dt.Rows(i).Item("Field") & vbCrLf
            End If
        Next
        tmp = tmp & "   rs.Update" & vbCrLf
        tmp = tmp & "   rs.Close" & vbCrLf
        tmp = tmp & "   '''--下面是save语句end--" & vbCrLf
        Return tmp
    End Function

    '生成删除代码
    Private Function createDel() As String
        Dim tmp As String
        Dim i As Integer
        Dim key(1) As String
        tmp = ""
        ' Emits delete code that uses its own recordset, rsd, leaving rs free. For each upload
        ' column, the file named in the record is removed from ../uppic; for each video column,
        ' from ../Video. A file is removed only if FileSystemObject reports that it exists.
        ' Without a key, the query selects the first row of the table.
        key = all.FindKey(dt)
        tmp = "   '''--下面是del语句start--" & vbCrLf
        If key(0) <> "无" Then
            If key(1) = "1" Then
                tmp = tmp & "   sql = ""select  * from " & dt.TableName & " where " & key(0) & "='""&" & key(0) & "&""'""" & vbCrLf
            Else
                tmp = tmp & "   sql = ""select  * from " & dt.TableName & " where " & key(0) & "=""&" & key(0) & vbCrLf
            End If
        Else
            tmp = tmp & "   sql = ""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If
        tmp = tmp & "    Set rsd = Server.CreateObject(""ADODB.RecordSet"")" & vbCrLf
        tmp = tmp & "    rsd.Open sql,conn,1,3" & vbCrLf
        ' The file removals and the row deletion happen only when the query returned a record.
        ' Delete acts on the current record, so when several rows match only the first is removed.
        tmp = tmp & "    If Not rsd.EOF Then" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("upload") = True Then
                tmp = tmp & "         sFileName = Server.MapPath(""../uppic/"" & Trim(rsd(""" & dt.Rows(i).Item("Field") & """)))" & vbCrLf
                tmp = tmp & "         '''删除图片" & vbCrLf
                tmp = tmp & "         Set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbCrLf
                tmp = tmp & "         If fdel.FileExists(sFileName) Then" & vbCrLf
                tmp = tmp & "         fdel.DeleteFile(sFileName)" & vbCrLf
                tmp = tmp & "         End If" & vbCrLf
                tmp = tmp & "         Set fdel = Nothing" & vbCrLf & vbCrLf
            End If
            If dt.Rows(i).Item("uploadVedio") = True Then
                tmp = tmp & "         sFileName = Server.MapPath(""../Video/"" & Trim(rsd(""" & dt.Rows(i).Item("Field") & """)))" & vbCrLf
                tmp = tmp & "         '''删除图片" & vbCrLf
                tmp = tmp & "         Set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbCrLf
                tmp = tmp & "         If fdel.FileExists(sFileName) Then" & vbCrLf
                tmp = tmp & "         fdel.DeleteFile(sFileName)" & vbCrLf
                tmp = tmp & "         End If" & vbCrLf
                tmp = tmp & "         Set fdel = Nothing" & vbCrLf & vbCrLf
            End If
        Next
        tmp = tmp & "    rsd.Delete()" & vbCrLf
        tmp = tmp & "    rsd.Update()" & vbCrLf
        tmp = tmp & "    End If" & vbCrLf
        tmp = tmp & "    Set rsd = Nothing" & vbCrLf
        tmp = tmp & "   '''--下面是del语句end--" & vbCrLf
        Return tmp
    End Function

    '创建添加时是否检查重复
    Private Function createCheckExist() As String
        Dim i As Integer
        Dim tmp As String
        tmp = ""
        tmp = "   '''生成检查重复代码" & vbCrLf
        ' For each addCheckExist column, the emitted code queries the table for the submitted
        ' value (quoted for text and char types). If a row exists, it alerts that the caption is
        ' duplicated, goes back one page and ends the response. The add generators emit this
        ' before createAdd's code, so the response ends before any row is added.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("addCheckExist") = True Then
                If LCase(dt.Rows(i).Item("Type")) Like "*text*" Or LCase(dt.Rows(i).Item("Type")) Like "*char*" Then
                    tmp = tmp & "   sql=""select * from " & dt.TableName & " where " & dt.Rows(i).Item("Field") & "='"" & " & dt.Rows(i).Item("Field") & "&""'""" & vbCrLf
                Else
                    tmp = tmp & "   sql=""select * from " & dt.TableName & " where " & dt.Rows(i).Item("Field") & "="" & " & dt.Rows(i).Item("Field") & vbCrLf
                End If
                tmp = tmp & "   rs.open sql, conn, 1, 1" & vbCrLf
                tmp = tmp & "   If Not rs.eof Then" & vbCrLf
                tmp = tmp & "      response.write(""<SCRIPT>alert('" & dt.Rows(i).Item("Caption") & "重复了!');history.go(-1);</SCRIPT>"")" & vbCrLf
                tmp = tmp & "      response.end()" & vbCrLf
                tmp = tmp & "   End If" & vbCrLf
                tmp = tmp & "   rs.close()" & vbCrLf & vbCrLf
            End If
        Next
        Return tmp
    End Function

    '生成insert语句代码
    Private Function createInsert() As String
        Dim tmp As String
        Dim i As Integer
        Dim FieldsAdd, FieldsValueAdd As String
        tmp = ""
        ' Builds one VBScript assignment of an INSERT statement to sql; no code to execute it is
        ' emitted. Column names and values are appended in the same loop, so their positions
        ' always match.
        tmp = tmp & "'''--下面是insert语句start--" & vbCrLf
        FieldsAdd = ""
        FieldsValueAdd = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Then
                FieldsAdd = FieldsAdd & dt.Rows(i).Item("Field") & ","
                ' Char and text values are wrapped in single quotes. With databaseType "access",
                ' datetime values get # delimiters, and everything else is spliced in bare. A
                ' non-empty addValue becomes a literal; a blank one splices in the ASP variable.
                ' Example: title varchar plus hits int with addValue 0 gives sql="insert into
                ' t(title,hits) values ('"&title&"',0)".
                If LCase(dt.Rows(i).Item("Type")) Like "*char*" Or LCase(dt.Rows(i).Item("Type")) Like "*text*" Then
                    If dt.Rows(i).Item("addValue") <> "" Then
                        FieldsValueAdd = FieldsValueAdd & "'" & dt.Rows(i).Item("addValue") & "',"
                    Else
                        FieldsValueAdd = FieldsValueAdd & "'""&" & dt.Rows(i).Item("Field") & "&""',"
                    End If
                ElseIf databaseType = "access" Then
                    If LCase(dt.Rows(i).Item("Type")) Like "*datetime*" Then
                        If dt.Rows(i).Item("addValue") <> "" Then
                            FieldsValueAdd = FieldsValueAdd & "" & dt.Rows(i).Item("addValue") & ","
                        Else
                            FieldsValueAdd = FieldsValueAdd & "#""&" & dt.Rows(i).Item("Field") & "&""#,"
                        End If
                    Else
                        If dt.Rows(i).Item("addValue") <> "" Then
                            FieldsValueAdd = FieldsValueAdd & "" & dt.Rows(i).Item("addValue") & ","
                        Else
                            FieldsValueAdd = FieldsValueAdd & """&" & dt.Rows(i).Item("Field") & "&"","
                        End If
                    End If
                Else
                    If dt.Rows(i).Item("addValue") <> "" Then
                        FieldsValueAdd = FieldsValueAdd & "" & dt.Rows(i).Item("addValue") & ","
                    Else
                        FieldsValueAdd = FieldsValueAdd & """&" & dt.Rows(i).Item("Field") & "&"","
                    End If
                End If
            End If
        Next
        ' The trailing commas are cut only when some column was flagged add. With none, the
        ' statement has empty parentheses.
        If FieldsAdd.Length > 0 Then
            FieldsAdd = FieldsAdd.Substring(0, FieldsAdd.Length - 1)
            FieldsValueAdd = FieldsValueAdd.Substring(0, FieldsValueAdd.Length - 1)
        End If
        tmp = tmp & "sql=""insert into " & dt.TableName & "(" & FieldsAdd & ") values (" & FieldsValueAdd & ")""" & vbCrLf
        tmp = tmp & "'''--下面是insert语句end--" & vbCrLf & vbCrLf
        Return tmp
    End Function

    '生成update语句代码
    Private Function createUpdate() As String
        Dim tmp, strSql As String
        Dim i As Integer
        tmp = ""
        tmp = tmp & "'''--下面是update语句start--" & vbCrLf
        ' Builds an UPDATE assignment whose generated code joins strings with +. Char-like types,
        ' tested on Type without LCase unlike the other generators, are quoted; other types are
        ' spliced in bare. Example: title varchar, hits int and numeric key id give sql="update t
        ' set title='"+title+"',hits="+hits+" where id="+id.
        strSql = "sql=""update " & dt.TableName & " set "
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("edit") = True Then
                If dt.Rows(i).Item("Type") Like "*varchar*" Or dt.Rows(i).Item("Type") Like "*char*" Then
                    strSql = strSql & dt.Rows(i).Item("Field") & "='""+" & dt.Rows(i).Item("Field") & "+""',"
                Else
                    strSql = strSql & dt.Rows(i).Item("Field") & "=""+" & dt.Rows(i).Item("Field") & "+"","
                End If
            End If
        Next
        Dim key(1) As String
        key = all.FindKey(dt)
        ' The last character is cut unconditionally to drop the trailing comma, so at least one
        ' edit-flagged column is assumed.
        strSql = strSql.Substring(0, strSql.Length - 1)
        If key(1) = "1" Then
            tmp = tmp & strSql & " where " & key(0) & "='""+" & key(0) & "+""'""" & vbCrLf
        Else
            tmp = tmp & strSql & " where " & key(0) & "=""+" & key(0) & vbCrLf
        End If
        tmp = tmp & "'''--下面是update语句end--" & vbCrLf & vbCrLf
        Return tmp
    End Function

    '生成添加代码
    Public Function createAddCode() As String
        Dim i As Integer
        Dim tmp As String
        Dim key(1) As String
        tmp = ""
        key = all.FindKey(dt)
        ' Emits the ASP block at the top of an add page. When action is posted, it reads every add
        ' or edit field from the request and filters the text fields. For action "add" it then
        ' runs the duplicate checks, adds the row and alerts success. It finally sets tmp to
        ' "add", so the form posts action=add.
        tmp = "<%" & vbCrLf
        tmp = tmp & "action=REQUEST(""action"")" & vbCrLf
        If key(0) <> "无" Then
            tmp = tmp & "" & key(0) & "=REQUEST(""" & key(0) & """)" & vbCrLf
        End If
        tmp = tmp & "if action<>"""" then" & vbCrLf
        tmp = tmp & "" & vbCrLf
        tmp = tmp & "'''下面是取值语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=REQUEST(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        tmp = tmp & "'''下面是过滤语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            ' Filtering applies to text and char columns other than the primary key. Editor fields
            ' go through filterContent and the rest through filterStr, both of which the page must
            ' provide. Numeric and date fields are used unfiltered.
            If (LCase(dt.Rows(i).Item("Type")) Like "*text*" Or LCase(dt.Rows(i).Item("Type")) Like "*char*") And dt.Rows(i).Item("Key") <> "PRI" Then
                If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterContent(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                Else
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterStr(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                End If
            End If
        Next
        tmp = tmp & vbCrLf
        tmp = tmp & "   if action=""add"" then" & vbCrLf
        tmp = tmp & createCheckExist()
        tmp = tmp & createAdd()
        tmp = tmp & "   response.write ""<script>alert('添加成功!')</script>""" & vbCrLf
        tmp = tmp & "   end if" & vbCrLf
        tmp = tmp & "end if" & vbCrLf & vbCrLf
        ' The blanking runs after the postback branch too, so the form shows empty again after a
        ' successful add. Int-like types get 0 and all others "".
        For i = 0 To dt.Rows.Count - 1
            If (dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True) Then
                If dt.Rows(i).Item("Type") Like "*int*" Then
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=0" & vbCrLf
                Else
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=""""" & vbCrLf
                End If
            End If
        Next
        tmp = tmp & "   tmp=""add""" & vbCrLf
        tmp = tmp & "%>" & vbCrLf & vbCrLf
        Return tmp

    End Function

    '生成编辑代码
    Public Function createEditCode() As String
        Dim i As Integer
        Dim tmp As String
        Dim key(1) As String
        tmp = ""
        key = all.FindKey(dt)
        ' Emits the ASP block for an edit page. On action "mod" it saves the posted fields using
        ' createSave's code. It then reloads the record by key into the field variables every
        ' time, and sets tmp to "mod" for the createForm(True) output.
        tmp = "<%" & vbCrLf
        tmp = tmp & "action=REQUEST(""action"")" & vbCrLf
        tmp = tmp & "flag=REQUEST(""flag"")" & vbCrLf
        If key(0) <> "无" Then
            tmp = tmp & "" & key(0) & "=REQUEST(""" & key(0) & """)" & vbCrLf
        End If
        tmp = tmp & "if action<>"""" then" & vbCrLf
        tmp = tmp & "" & vbCrLf
        tmp = tmp & "'''下面是取值语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=REQUEST(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        tmp = tmp & "'''下面是过滤语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If (LCase(dt.Rows(i).Item("Type")) Like "*text*" Or LCase(dt.Rows(i).Item("Type")) Like "*char*") And dt.Rows(i).Item("Key") <> "PRI" Then
                If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterContent(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                Else
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterStr(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                End If
            End If
        Next
        tmp = tmp & vbCrLf
        tmp = tmp & "   if action=""mod"" then" & vbCrLf
        tmp = tmp & createSave()
        tmp = tmp & "   url=request(""url"")" & vbCrLf
        tmp = tmp & "   end if" & vbCrLf
        tmp = tmp & "end if" & vbCrLf & vbCrLf
        tmp = tmp & "'''读取记录信息" & vbCrLf
        If key(0) <> "无" Then
            ' A text key is quoted and selected without top 1. A numeric key uses top 1 and is
            ' concatenated as it is. Without a key, the first table row is read.
            If key(1) = "1" Then
                tmp = tmp & "   sql=""select * from " & dt.TableName & " where " & key(0) & "='""&" & key(0) & "&""'""" & vbCrLf
            Else
                tmp = tmp & "   sql=""select top 1 * from " & dt.TableName & " where " & key(0) & "=""&" & key(0) & vbCrLf
            End If
        Else
            tmp = tmp & "   sql=""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If


        tmp = tmp & "   rs.open sql,conn,1,1" & vbCrLf
        tmp = tmp & "   tmp=""mod""" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=rs(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        tmp = tmp & "   rs.close" & vbCrLf
        ' This assignment runs after the one from request("url") in the save branch, so url always
        ' ends up as the referring page. createForm posts it back in the hidden url field.
        tmp = tmp & "   url = request.ServerVariables(""HTTP_REFERER"")" & vbCrLf
        tmp = tmp & "%>" & vbCrLf & vbCrLf
        Return tmp
    End Function

    '生成连带添加修改代码
    Public Function createAddEditCode() As String
        Dim i As Integer
        Dim tmp As String
        Dim key(1) As String
        tmp = ""
        key = all.FindKey(dt)
        ' Combines the add and edit pages in one block. A posted action "add" checks duplicates
        ' and adds a row; action "mod" saves and redirects. On display, flag "edit" loads the
        ' record by key and sets tmp to "mod"; any other flag blanks the variables and sets tmp to
        ' "add". One createForm(True) output can therefore serve both cases, since blank variables
        ' pre-fill as empty.
        tmp = "<%" & vbCrLf
        tmp = tmp & "action=REQUEST(""action"")" & vbCrLf
        tmp = tmp & "flag=REQUEST(""flag"")" & vbCrLf
        If key(0) <> "无" Then
            tmp = tmp & "" & key(0) & "=REQUEST(""" & key(0) & """)" & vbCrLf
        End If
        tmp = tmp & "if action<>"""" then" & vbCrLf
        tmp = tmp & "" & vbCrLf
        tmp = tmp & "'''下面是取值语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=REQUEST(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        tmp = tmp & "'''下面是过滤语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If (LCase(dt.Rows(i).Item("Type")) Like "*text*" Or LCase(dt.Rows(i).Item("Type")) Like "*char*") And dt.Rows(i).Item("Key") <> "PRI" Then
                If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterContent(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                Else
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=filterStr(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                End If
            End If
        Next
        tmp = tmp & vbCrLf
        tmp = tmp & "   if action=""add"" then" & vbCrLf
        tmp = tmp & createCheckExist()
        tmp = tmp & createAdd()
        tmp = tmp & "   response.write ""<script>alert('添加成功!')</script>""" & vbCrLf
        tmp = tmp & "   end if" & vbCrLf
        tmp = tmp & "   if action=""mod"" then" & vbCrLf
        tmp = tmp & createSave()
        tmp = tmp & "   url=request(""url"")" & vbCrLf
        ' After a save, the browser returns to the posted url, which holds the referrer captured
        ' when the edit page was first shown.
        tmp = tmp & "   response.Redirect(url)" & vbCrLf
        tmp = tmp & "   end if" & vbCrLf
        tmp = tmp & "end if" & vbCrLf & vbCrLf
        tmp = tmp & "'''读取记录信息" & vbCrLf
        tmp = tmp & "if flag=""edit"" then" & vbCrLf
        If key(0) <> "无" Then
            If key(1) = "1" Then
                tmp = tmp & "   sql=""select * from " & dt.TableName & " where " & key(0) & "='""&" & key(0) & "&""'""" & vbCrLf
            Else
                tmp = tmp & "   sql=""select top 1 * from " & dt.TableName & " where " & key(0) & "=""&" & key(0) & vbCrLf
            End If
        Else
            tmp = tmp & "   sql=""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If


        tmp = tmp & "   rs.open sql,conn,1,1" & vbCrLf
        tmp = tmp & "   tmp=""mod""" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=rs(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        tmp = tmp & "   rs.close" & vbCrLf
        tmp = tmp & "   url = request.ServerVariables(""HTTP_REFERER"")" & vbCrLf
        tmp = tmp & "else" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                If dt.Rows(i).Item("Type") Like "*int*" Then
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=0" & vbCrLf
                Else
                    tmp = tmp & "   " & dt.Rows(i).Item("Field") & "=""""" & vbCrLf
                End If
            End If
        Next
        tmp = tmp & "   tmp=""add""" & vbCrLf
        tmp = tmp & "end if" & vbCrLf
        tmp = tmp & "%>" & vbCrLf & vbCrLf
        Return tmp
    End Function

    '生成查看记录
    Public Function createViewRecord() As String
        Dim i As Integer
        Dim tmp As String
        tmp = ""
        ' Emits a read-only table with one caption and value row for each view-flagged column. The
        ' record is selected by a column named id, compared unquoted to the ASP variable id
        ' whatever all.FindKey reports, and each value is written with <%= as stored.
        tmp = tmp & "'''生成查看记录" & vbCrLf
        tmp = tmp & "<table align='center'>" & vbCrLf
        tmp = tmp & "<%" & vbCrLf
        tmp = tmp & "sql=""select * from " & dt.TableName & " where id=""&id" & vbCrLf
        tmp = tmp & "rs.open sql,conn,1,1" & vbCrLf
        tmp = tmp & "%>" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("view") = True Then
                tmp = tmp & "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td> <%=rs(""" & dt.Rows(i).Item("Field") & """)%> </td></tr>" & vbCrLf
            End If
        Next
        tmp = tmp & "<%" & vbCrLf
        tmp = tmp & "rs.close" & vbCrLf
        tmp = tmp & "%>" & vbCrLf
        tmp = tmp & "</table>" & vbCrLf
        Return tmp
    End Function

    Public Function createOftenUseCode() As String
        Dim tmp As String
        tmp = ""
        ' Returns only the INSERT assignment built by createInsert.
        tmp = tmp & createInsert()
        Return tmp
    End Function

    Public Function dsInit(ByVal ds As DataSet) As DataSet
        Dim Tid, Rid As Integer
        ' Applies default settings to every metadata table in the DataSet except those named
        ' "Tables" and "DataSet". It changes rows in place and returns the same DataSet object.
        ' Primary-key rows (Key "PRI") are excluded from add, edit, validation and the form, so
        ' the generated pages never post or overwrite the key.
        For Tid = 0 To ds.Tables.Count - 1
            If ds.Tables(Tid).TableName <> "Tables" And ds.Tables(Tid).TableName <> "DataSet" Then
                For Rid = 0 To ds.Tables(Tid).Rows.Count - 1
                    ' The datetime test compares Type without LCase, whereas the text test below
                    ' lowercases first, so a Type of "TEXT" also becomes multi-line.
                    If ds.Tables(Tid).Rows(Rid).Item("Type") = "datetime" Then
                        ds.Tables(Tid).Rows(Rid).Item("EditType") = "datetimepicker"
                    End If
                    If LCase(ds.Tables(Tid).Rows(Rid).Item("Type")) = "text" Then
                        ds.Tables(Tid).Rows(Rid).Item("multi") = True
                    End If
                    If ds.Tables(Tid).Rows(Rid).Item("Key") = "PRI" Then
                        ds.Tables(Tid).Rows(Rid).Item("add") = False
                        ds.Tables(Tid).Rows(Rid).Item("edit") = False
                        ds.Tables(Tid).Rows(Rid).Item("js") = False
                        ds.Tables(Tid).Rows(Rid).Item("jsnull") = False

                        ds.Tables(Tid).Rows(Rid).Item("FormShow") = False
                    End If
                Next
            End If
        Next
        Return ds
    End Function

    '语法着色
    Public Sub colorCode(ByVal code As RichTextBox)
        ' Each call pairs a start and end marker, or a single marker, with a colour from
        ' System.Drawing.Color, imported at the top so the names stand unqualified. Script blocks
        ' and onClick handlers get DarkRed, ASP blocks and include directives Red, and HTML
        ' comment markers DarkGray. Rows starting with ''' get Gray; these are the marker lines
        ' the generators emit.
        SeekColorIt("<script", "</script>", DarkRed, code)
        SeekColorIt("<SCRIPT", "</script>", DarkRed, code)
        SeekColorIt("<script language=javascript>", "</script>", DarkRed, code)
        SeekColorIt("<SCRIPT LANGUAGE=""JavaScript"">", "</SCRIPT>", DarkRed, code)
        SeekColorIt("onClick=""", ";""", DarkRed, code)
        SeekColorIt("<%", "%>", Red, code)
        SeekColorIt("'--下面是定义变量start--", "'--下面是定义变量end--", Red, code)
        SeekColorWord("<!--", DarkGray, code)
        SeekColorWord("-->", DarkGray, code)
        SeekColorWord("//-->", DarkGray, code)
        SeekColorWord("#include file=", Red, code)
        SeekColorRow("'''", Gray, code)
    End Sub
End Class
