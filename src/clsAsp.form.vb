Partial Public Class clsAsp

    ''function: createForm
    ''param: modFlag:是否是修改页面
    Public Function createForm(ByVal modFlag As Boolean) As String
        ' Builds the text of an ASP page fragment, not finished HTML. Static markup is joined with
        ' embedded <% %> blocks that the ASP page runs later, so each doubled quote here becomes a
        ' single quote in the generated file. createFormCode collects the whole fragment, and str1
        ' holds one field's control before it is wrapped in a table row.
        Dim createFormCode As String
        Dim str1 As String
        ' Set when any visible datetimepicker or textbox row has Type "datetime". At the end it
        ' decides whether setday.js is included, because those inputs call setday(this) on click.
        Dim showDateFlag As Boolean

        Dim tmpstr As String

        ' tmpJs is set by a row flagged jscity and tmpCity by a row flagged jsprovince. Both must
        ' be True for the province/city script at the end. They start False, the VB default for
        ' Boolean locals.
        Dim tmpJs As Boolean
        Dim tmpCity As Boolean
        ' These hold the field names of the province and city rows, which become the two selects
        ' passed to InitCitySelect.
        Dim js_provincefield As String
        Dim js_cityfield As String
        '初始化
        showDateFlag = False
        createFormCode = ""
        js_provincefield = ""
        js_cityfield = ""
        tmpstr = ""
        ' An empty action posts back to the current page URL, and the form submits only when
        ' saveIt() returns a true value. The name pub_topic is also what the generated
        ' InitCitySelect call uses to reach the selects.
        createFormCode &= "<form name=pub_topic method=post action='' ID=pub_topic onsubmit='return saveIt();'>" & vbCrLf

        createFormCode &= "<table align='center'>" & vbCrLf
        ' Each row of dt describes one field. Only rows with FormShow True produce a table row. A
        ' row whose EditType matches no case still gets a row with its caption and an empty
        ' control cell.
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Cleared for each row so that one field's markup cannot carry over into a row whose
            ' EditType has no case.
            str1 = ""
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString
                    Case "showValue"
                        ' Read-only display: the value is written out, HTML-encoded, when the page
                        ' runs. Appending "" in VBScript turns a Null field value into an empty
                        ' string before HTMLEncode sees it.
                        str1 = "<%=Server.HTMLEncode(" & dt.Rows(i).Item("Field") & " & """")%>"
                    Case "datetimepicker"
                        ' tmpstr is shared between cases, so it is cleared before each use;
                        ' otherwise a later non-date input could inherit the onclick handler.
                        tmpstr = ""
                        If dt.Rows(i).Item("Type") = "datetime" Then
                            showDateFlag = True
                            tmpstr = "onclick=""setday(this)"""
                        End If
                        ' In edit mode the value attribute is filled when the page runs, from the
                        ' ASP variable named after the field. In add mode the input starts empty.
                        ' The other control types below follow the same pattern.
                        If modFlag = True Then
                            str1 = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value=""<%=Server.HTMLEncode(" + dt.Rows(i).Item("Field") + " & """")%>"" " & tmpstr & "/>" & vbCrLf
                        Else
                            str1 = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value='' " & tmpstr & "/>" & vbCrLf
                        End If
                    ' A textbox branches first on multi, then on html/htmlEditorMini. Single-line
                    ' inputs may then gain editor, image-upload or video-upload blocks after the
                    ' input.
                    Case "textbox"
                        tmpstr = ""
                        If dt.Rows(i).Item("Type") = "datetime" Then
                            showDateFlag = True
                            tmpstr = "onclick=""setday(this)"""
                        End If

                        ' A multi-line textbox uses minLen as its column count and a fixed 4 rows.
                        ' A single-line input uses minLen as its size and maxLen as its maxlength.
                        If dt.Rows(i).Item("multi") = True Then
                            If modFlag = True Then
                                str1 = "<textarea name=" & dt.Rows(i).Item("Field") & " cols=" & dt.Rows(i).Item("minLen") & " rows=4 id=" & dt.Rows(i).Item("Field") & "><%=Server.HTMLEncode(" + dt.Rows(i).Item("Field") + " & """")%></textarea>" + vbCrLf
                            Else
                                str1 = "<textarea name=" & dt.Rows(i).Item("Field") & " cols=" & dt.Rows(i).Item("minLen") & " rows=4 id=" & dt.Rows(i).Item("Field") & "></textarea>" & vbCrLf
                            End If
                        Else
                            ' A rich-text field keeps its value in a hidden input named after the
                            ' field. An editor iframe is appended below it with the field name
                            ' passed as id: 550x450 for the standard style and 550x260 for the
                            ' mini style. If both flags are set, both iframes are appended.
                            If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                                If modFlag = True Then
                                    str1 = "<input type=""hidden"" name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value=""<%=Server.HTMLEncode(" + dt.Rows(i).Item("Field") + " & """")%>"" />" + vbCrLf
                                Else
                                    str1 = "<input type=""hidden"" name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " value='' />" & vbCrLf
                                End If
                            Else
                                If modFlag = True Then
                                    str1 = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=" & dt.Rows(i).Item("minLen") & " maxlength=" & dt.Rows(i).Item("maxLen") & "  value=""<%=Server.HTMLEncode(" + dt.Rows(i).Item("Field") + " & """")%>"" " & tmpstr & "/>" & vbCrLf
                                Else
                                    str1 = "<input  name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=" & dt.Rows(i).Item("minLen") & " maxlength=" & dt.Rows(i).Item("maxLen") & "  value='' " & tmpstr & "/>" & vbCrLf
                                End If
                            End If


                            If dt.Rows(i).Item("html") = True Then
                                str1 += "<br><iframe ID='eWebEditor_" & dt.Rows(i).Item("Field") & "' src='../ewebeditor/ewebeditor.asp?id=" & dt.Rows(i).Item("Field") & "&style=standard' frameborder=0 scrolling=no width=550 HEIGHT=450></iframe>"
                            End If

                            If dt.Rows(i).Item("htmlEditorMini") = True Then
                                str1 += "<br><iframe ID='eWebEditor_" & dt.Rows(i).Item("Field") & "' src='../ewebeditor/ewebeditor.asp?id=" & dt.Rows(i).Item("Field") & "&style=s_mini' frameborder=0 scrolling=no width=550 HEIGHT=260></iframe>"
                            End If

                            ' An upload row appends a span, an addpic.asp iframe that receives the
                            ' field name as returnControl, and fixed notes on allowed image types
                            ' and on using FTP for files over 1 MB. uploadVedio adds the same
                            ' block with upfolder=v and video types. If both flags are set, both
                            ' blocks are appended.
                            If dt.Rows(i).Item("upload") = True Then
                                str1 = str1 & "<SPAN id=upfilets></SPAN><br>"
                                str1 += "<IFRAME frameborder=0 scrolling=no NAME=tt src='addpic.asp?returnControl=" & dt.Rows(i).Item("field") & "' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                str1 = str1 & "<BR>" & vbCrLf
                                str1 = str1 & "注意:<BR>" & vbCrLf
                                str1 = str1 & "1、请上传*.jpg,*.gif,*.bmp格式的文件<BR>" & vbCrLf
                                str1 = str1 & "2、大于1M的文件请用ftp上传到网站的/uppic目录下，然后在上面的文本框中输入文件名" & vbCrLf

                            End If

                            If dt.Rows(i).Item("uploadVedio") = True Then
                                str1 = str1 & "<SPAN id=upfilets></SPAN><br>"
                                str1 += "<IFRAME frameborder=0 scrolling=no NAME=tt src='addpic.asp?upfolder=v&returnControl=" & dt.Rows(i).Item("field") & "' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                str1 = str1 & "<BR>" & vbCrLf
                                str1 = str1 & "注意:<BR>" & vbCrLf
                                str1 = str1 & "1、请上传*.wmv,*.asf,*.avi格式的文件<BR>" & vbCrLf
                                str1 = str1 & "2、大于1M的文件请用ftp上传到网站的/Video目录下，然后在上面的文本框中输入文件名" & vbCrLf

                            End If

                        End If
                    ' When comboxTable is empty, the options come from the comboxValue text.
                    ' Otherwise createCombox produces them when the page runs.
                    Case "combox"
                        '组合框

                        If dt.Rows(i).Item("comboxTable") = "" Then

                            str1 = vbCrLf & "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & ">" & vbCrLf
                            ' comboxValue holds one "value|text" pair per line. Trim removes
                            ' leading and trailing whitespace, including a final newline, so no
                            ' empty last entry arises here. The listbox, optionbox and checkbox
                            ' cases below do not trim.
                            Dim tmpvalue As String = Trim(dt.Rows(i).Item("comboxValue"))
                            ' Splitting on vbCr leaves the vbLf of each CRLF at the start of the
                            ' next entry, and that vbLf is removed from the value part below.
                            ' Example: "1|A" & vbCrLf & "2|B" gives entries "1|A" and vbLf &
                            ' "2|B", which produce values "1" and "2" with texts "A" and "B".
                            Dim tmpvalue_arr() As String = tmpvalue.Split(vbCr)
                            Dim tmpvalue_one() As String
                            Dim tmptext As String
                            Dim tmpvalue_value As String

                            For tmp1 As Integer = 0 To tmpvalue_arr.Length - 1

                                ' IndexOf > 0 requires a "|" somewhere other than the first
                                ' character. An entry with no bar at all, or with the bar first,
                                ' is reported and produces no option, and the loop continues with
                                ' the next entry.
                                If tmpvalue_arr(tmp1).IndexOf("|") > 0 Then
                                    tmpvalue_arr(tmp1) = tmpvalue_arr(tmp1).Replace(vbCrLf, "")
                                    ' Only the first two segments are used, so "1|A|x" gives value
                                    ' "1" and text "A".
                                    tmpvalue_one = tmpvalue_arr(tmp1).Split("|")

                                    tmptext = tmpvalue_one(1)
                                    tmpvalue_value = tmpvalue_one(0).Replace(vbLf, "")
                                    If modFlag = True Then
                                        ' In edit mode each option carries an ASP test that writes
                                        ' " selected" when the field's current value equals this
                                        ' option's value, so the stored choice is preselected.
                                        str1 += "<option value='" + tmpvalue_value + "' <% if " + dt.Rows(i).Item("Field") + "=""" + tmpvalue_value + """ then response.write "" selected""%>>" + tmptext + "</option>" + vbCrLf
                                    Else
                                        str1 = str1 & "<option value='" & tmpvalue_value & "'>" & tmptext & "</option>" & vbCrLf
                                    End If
                                Else
                                    ' Shown by the desktop generator while it builds the code, not
                                    ' on the page. The same check and message recur for listbox,
                                    ' optionbox and checkbox values.
                                    System.Windows.Forms.MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                                End If

                            Next
                            str1 = str1 & "</select>" & vbCrLf
                        Else
                            str1 = "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & ">" & vbCrLf
                            ' The last argument is the bare ASP variable named after the field,
                            ' not a quoted string, so createCombox receives the field's current
                            ' value when the page runs. The other five arguments are quoted column
                            ' settings from this row.
                            str1 += "<%=createCombox(""" & dt.Rows(i).Item("comboxTable") & """,""" & dt.Rows(i).Item("comboxTableRelationField") & """,""" & dt.Rows(i).Item("comboxTableTitleField") & """,""" & dt.Rows(i).Item("comboxTabletjField") & """,""" & dt.Rows(i).Item("comboxTableOrderbyField") & """," & dt.Rows(i).Item("field") & ")%>" & vbCrLf

                            str1 = str1 & "</select>" & vbCrLf
                        End If

                        ' Only rows with js set take part. A later province or city row overwrites
                        ' the field name recorded by an earlier one.
                        If dt.Rows(i).Item("js") = True And dt.Rows(i).Item("jsprovince") = True Then
                            tmpCity = True
                            js_provincefield = dt.Rows(i).Item("Field")
                        End If

                        If dt.Rows(i).Item("js") = True And dt.Rows(i).Item("jscity") = True Then
                            tmpJs = True
                            js_cityfield = dt.Rows(i).Item("Field")
                        End If

                    Case "listbox"
                        If dt.Rows(i).Item("listTable") = "" Then
                            '下拉框
                            str1 = vbCrLf & "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=4>" & vbCrLf
                            ' Unlike comboxValue, listValue is not trimmed, so a trailing newline
                            ' leaves an entry without "|" that triggers the message box below.
                            Dim tmpvalue As String = dt.Rows(i).Item("listValue")
                            Dim tmpvalue_arr() As String = tmpvalue.Split(vbCr)
                            Dim tmpvalue_one() As String
                            Dim tmptext, tmpvalue_value As String
                            For tmp As Integer = 0 To tmpvalue_arr.Length - 1
                                If tmpvalue_arr(tmp).IndexOf("|") > 0 Then
                                    tmpvalue_arr(tmp) = tmpvalue_arr(tmp).Replace(vbCrLf, "")
                                    tmpvalue_one = tmpvalue_arr(tmp).Split("|")
                                    tmptext = tmpvalue_one(1)
                                    tmpvalue_value = tmpvalue_one(0).Replace(vbLf, "")
                                    If modFlag = True Then
                                        ' Edit mode emits the same page-time selected test as the
                                        ' combox options. size=4 shows four rows, and with no
                                        ' multiple attribute the list stays single-select.
                                        str1 = str1 & "<option value='" & tmpvalue_value & "' <% if " & dt.Rows(i).Item("Field") & "=""" & tmpvalue_value & """ then response.write "" selected""%>>"
                                        str1 = str1 & tmptext & "</option>" & vbCrLf
                                    Else
                                        str1 = str1 & "<option value='" & tmpvalue_value & "'>" & tmptext & "</option>" & vbCrLf
                                    End If
                                Else
                                    System.Windows.Forms.MessageBox.Show("列表框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                                End If
                            Next

                            str1 = str1 & "</select>" & vbCrLf
                        Else
                            '从数据库直接取值
                            str1 = "<select name=" & dt.Rows(i).Item("Field") & " id=" & dt.Rows(i).Item("Field") & " size=4>" & vbCrLf
                            ' The same createCombox call as in the combox case, fed from the
                            ' listTable column settings instead.
                            str1 += "<%=createCombox(""" & dt.Rows(i).Item("listTable") & """,""" & dt.Rows(i).Item("listTableRelationField") & """,""" & dt.Rows(i).Item("listTableTitleField") & """,""" & dt.Rows(i).Item("listTabletjField") & """,""" & dt.Rows(i).Item("listTableOrderbyField") & """," & dt.Rows(i).Item("field") & ")%>" & vbCrLf
                            str1 = str1 & "</select>" & vbCrLf
                        End If

                    Case "optionbox"

                        Dim tmpvalue As String = dt.Rows(i).Item("optionValue")
                        Dim tmpvalue_arr() As String = tmpvalue.Split(vbCr)
                        Dim tmp As Integer
                        Dim tmpvalue_one() As String
                        Dim tmptext, tmpvalue_value As String
                        str1 = ""
                        ' All radio buttons share the field name, so only one value is posted.
                        ' GetUpperBound(0) equals Length - 1 here. In edit mode " checked" is
                        ' written on the radio whose value matches the field.
                        For tmp = 0 To tmpvalue_arr.GetUpperBound(0)
                            If tmpvalue_arr(tmp).IndexOf("|") > 0 Then
                                tmpvalue_arr(tmp) = tmpvalue_arr(tmp).Replace(vbCrLf, "")
                                tmpvalue_one = tmpvalue_arr(tmp).Split("|")
                                tmptext = tmpvalue_one(1)
                                tmpvalue_value = tmpvalue_one(0).Replace(vbLf, "")
                                If modFlag = True Then
                                    str1 += "<input type=radio name=" & dt.Rows(i).Item("Field") & " value='" & tmpvalue_value & "' <% if " & dt.Rows(i).Item("Field") & "=""" & tmpvalue_value & """ then response.write "" checked"" %> />" & tmptext
                                Else
                                    str1 += "<input type=radio name=" & dt.Rows(i).Item("Field") & " value='" & tmpvalue_value & "' />" & tmptext
                                End If
                            Else
                                System.Windows.Forms.MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                            End If

                        Next
                    Case "checkbox"
                        Dim tmpvalue As String = dt.Rows(i).Item("checkValue")
                        Dim tmpvalue_arr() As String = tmpvalue.Split(vbCr)
                        Dim tmp As Integer
                        Dim tmpvalue_one() As String
                        Dim tmptext, tmpvalue_value As String
                        ' Checkbox markup is built by appending, so str1 starts empty. Each option
                        ' becomes one input, and all share the field name.
                        str1 = ""
                        For tmp = 0 To tmpvalue_arr.Length - 1


                            If tmpvalue_arr(tmp).IndexOf("|") > 0 Then
                                tmpvalue_arr(tmp) = tmpvalue_arr(tmp).Replace(vbCrLf, "")
                                tmpvalue_one = tmpvalue_arr(tmp).Split("|")
                                tmptext = tmpvalue_one(1)
                                tmpvalue_value = tmpvalue_one(0).Replace(vbLf, "")
                                If modFlag = True Then
                                    ' In edit mode each checkbox gets its own ASP block. That
                                    ' block removes "&nbsp;" from the stored value, splits it on
                                    ' commas, and compares each trimmed item with this option's
                                    ' value; the first match sets tmpstr to " checked". Example:
                                    ' stored "1, 3" with options 1, 2, 3 checks 1 and 3. The block
                                    ' reuses the page variables tmpvar, tmpstr and i, and resets
                                    ' tmpstr for each option.
                                    str1 = str1 & "<%" & vbCrLf
                                    str1 += " tmpvar = Split(replace(" & dt.Rows(i).Item("Field") & ",""&nbsp;"",""""), "","")" & vbCrLf
                                    str1 = str1 & " tmpstr = """"" & vbCrLf
                                    str1 = str1 & " For i = 0 To UBound(tmpvar)" & vbCrLf
                                    str1 = str1 & "     If trim(tmpvar(i)) = """ & tmpvalue_value & """ Then" & vbCrLf
                                    str1 = str1 & "        tmpstr="" checked""" & vbCrLf
                                    str1 = str1 & "        Exit For" & vbCrLf
                                    str1 = str1 & "     End If" & vbCrLf
                                    str1 = str1 & " Next" & vbCrLf
                                    str1 = str1 & "%>" & vbCrLf
                                    str1 += "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" & tmpvalue_value & "' <%=tmpstr%> />" & tmptext
                                Else
                                    str1 += "<input type=checkbox name=" & dt.Rows(i).Item("Field") & " value='" & tmpvalue_value & "' />" & tmptext
                                End If
                            Else
                                System.Windows.Forms.MessageBox.Show("多选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                            End If

                        Next
                End Select


                ' Each visible field becomes one row: the caption is right-aligned, and the
                ' control with its optional tip is left-aligned.
                createFormCode = createFormCode & "<tr>" & vbCrLf

                If dt.Rows(i).Item("tip") <> "" Then


                    ' A field with both js and jsnull gets an asterisk inside the gray bracket, as
                    ' "[*tip]" or just "[*]" when there is no tip. Other fields show "[tip]" or
                    ' nothing.
                    If dt.Rows(i).Item("jsnull") = True And dt.Rows(i).Item("js") = True Then

                        createFormCode += "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str1 & "&nbsp;<font color='#666666'>[*" & dt.Rows(i).Item("tip") & "]</font> </td>"
                    Else
                        createFormCode += "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str1 & "&nbsp;<font color='#666666'>[" & dt.Rows(i).Item("tip") & "]</font> </td>"
                    End If
                Else
                    If dt.Rows(i).Item("jsnull") = True And dt.Rows(i).Item("js") = True Then
                        createFormCode += "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str1 & "&nbsp;<font color='#666666'>[*]</font>" & " </td>"
                    Else
                        createFormCode += "<td align=right>" & dt.Rows(i).Item("caption") & ": </td><td align=left>" & str1 & " </td>"
                    End If

                End If


                createFormCode += vbCrLf & "</tr>" & vbCrLf
            End If
        Next
        '增加id
        Dim tmpStr1() As String
        ReDim tmpStr1(1)
        ' FindKey's result replaces the array; its first element names the key column. When that
        ' element is "无", the key hidden input is left out.
        tmpStr1 = all.FindKey(dt)
        If modFlag = True And tmpStr1(0) <> "无" Then
            ' Edit forms add a hidden input named after the key column, carrying the record's key
            ' value. Both branches add hidden action and url inputs, filled when the page runs
            ' from the ASP variables tmp and url, plus submit and reset buttons.
            createFormCode = createFormCode & "<tr><td>  </td><td align=""left""> <input type='submit' name='bt_submit' value='提交' /><input name=" & tmpStr1(0) & " type=hidden value=""<%=Server.HTMLEncode(" & tmpStr1(0) & " & """")%>"" /><input name='action' type='hidden' value=""<%=Server.HTMLEncode(tmp & """")%>"" /><input name=""url"" type=""hidden"" id=""url"" value=""<%=Server.HTMLEncode(url & """")%>""><input type='reset' name='bt_submit2' value='重置' /> </td></tr>" & vbCrLf
        Else
            createFormCode += "<tr><td>  </td><td align=""left""> <input type='submit' name='bt_submit' value='提交' /><input name='action' type='hidden' value=""<%=Server.HTMLEncode(tmp & """")%>"" /><input name=""url"" type=""hidden"" id=""url"" value=""<%=Server.HTMLEncode(url & """")%>""><input type='reset' name='bt_submit2' value='重置' /> </td></tr>" & vbCrLf
        End If


        createFormCode += "</table>" & vbCrLf

        ' The province/city script is added only when both a province row and a city row were
        ' seen. InitCitySelect gets the two selects through document.pub_topic and their current
        ' values from <%= %>. province.js is included before the call so the function exists when
        ' it runs.
        If tmpCity = True And tmpJs = True Then
            createFormCode += "<script SRC=""../js/province.js""></script>" & vbCrLf
            createFormCode += "<script language=""javascript"">" & vbCrLf
            createFormCode += "//要在加入js/province.js" & vbCrLf
            createFormCode = createFormCode & "InitCitySelect(document.pub_topic." & js_provincefield & ",'<%=" & js_provincefield & "%>',document.pub_topic." & js_cityfield & ",'<%=" & js_cityfield & "%>');" & vbCrLf
            createFormCode += "</script>" & vbCrLf
        End If


        ' setday.js is included once, however many date fields the form has.
        If showDateFlag = True Then
            createFormCode += "<script SRC=""../js/setday.js""></script>" & vbCrLf
        End If
        createFormCode += "</form>" & vbCrLf
        Return createFormCode

    End Function

End Class
