''' <summary>
''' Generates JSP page source from a DataTable of column metadata, where each row describes one
''' database column through fields such as Field, Type, EditType, caption and the flags add, edit,
''' FormShow, js, jsnull, seekby and dataListShow. Small builders each return one piece of text:
''' client-side JavaScript checks, form HTML, request-reading code, existence checks, and INSERT,
''' UPDATE and DELETE code written as Java string expressions against tables prefixed with "SCOTT.".
''' The page builders read a template from the jsp folder under the startup path, or take template
''' text, and replace its {placeholder} tokens with those pieces. The field dt must be set before
''' any generator runs, and create_list and create_gl_list write viewValue back into its rows, so
''' that state persists between calls. colorCode highlights the marker comments that several
''' builders emit.
''' </summary>
Public Class clsJsp
    ''' <summary>
    ''' Metadata table read by every generator except dsInit. TableName becomes the SQL table name
    ''' after "SCOTT.", and each row is one column of that table.
    ''' </summary>
    Public dt As DataTable
    Public databaseType As String

    '初始化DataSet的值
    Public Function dsInit(ByVal ds As DataSet) As DataSet
        Dim i As Integer = 0
        Dim j As Integer
        ' Every table is visited, including empty ones; the inner loop simply does nothing when a
        ' table has no rows.
        For i = 0 To ds.Tables.Count - 1
            '如果不是表和DataSet
            If ds.Tables(i).TableName <> "Tables" And ds.Tables(i).TableName <> "DataSet" Then
                For j = 0 To ds.Tables(i).Rows.Count - 1

                    '写入EditType
                    If ds.Tables(i).Rows(j)("Type") = "datetime" Then
                        ds.Tables(i).Rows(j)("EditType") = "datetimepicker"
                    End If
                    If LCase(ds.Tables(i).Rows(j)("Type")) = "text" Then
                        ds.Tables(i).Rows(j)("multi") = True
                    End If


                    ' The DBNull test comes first because comparing DBNull with a string through
                    ' late binding raises an exception instead of returning False.
                    If Not IsDBNull(ds.Tables(i).Rows(j)("Key")) Then
                        If ds.Tables(i).Rows(j)("Key") = "PRI" Then
                            ds.Tables(i).Rows(j)("add") = False
                            ds.Tables(i).Rows(j)("edit") = False
                            ds.Tables(i).Rows(j)("js") = False
                            ds.Tables(i).Rows(j)("jsnull") = False
                            ds.Tables(i).Rows(j)("FormShow") = False
                        End If
                    End If

                Next
            End If
        Next

        Return ds
    End Function


    ''' <summary>
    ''' Returns the Field of the first row whose seekby flag is True, or "" when none is flagged;
    ''' later flagged rows are ignored. create_list and create_gl_list take "" to mean no search
    ''' field and stop.
    ''' </summary>
    Public Function getSeekby() As String
        Dim i As Integer
        Dim temp As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("seekby") = True Then
                temp = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        Return temp
    End Function

    ''' <summary>
    ''' Same first-match search over the orderby flag. The page builders place the result in " order
    ''' by &lt;field&gt; desc", or drop the clause when it is "".
    ''' </summary>
    Public Function getOrderby() As String
        Dim i As Integer
        Dim temp As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("orderby") = True Then
                temp = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        Return temp
    End Function

    '为定义定义变量
    Public Function createDefineVar(ByVal flag As Boolean) As String
        Dim i As Integer
        Dim str As String = ""
        str &= "//--下面是定义变量start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If flag Then
                '字符
                If dt.Rows(i)("Type") = "varchar" Or dt.Rows(i)("Type") = "char" Then
                    str += "    	String " + dt.Rows(i)("Field") + "="""";" + vbCrLf
                Else
                    str += "    	Int " + dt.Rows(i)("Field") + "=0;" + vbCrLf
                End If
            Else
                str += "    	String " + dt.Rows(i)("Field") + "="""";" + vbCrLf
            End If
        Next
        str &= "//--下面是定义变量end--" & vbCrLf & vbCrLf
        Return str
    End Function

    '变量初始化
    Public Function varInit() As String
        Dim i As Integer
        Dim str As String = ""
        str &= "//--下面是变量初始化start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            '字符
            If dt.Rows(i)("Type") = "varchar" Or dt.Rows(i)("Type") = "char" Then
                str += dt.Rows(i)("Field") + "="""";" + vbCrLf
            Else
                str += dt.Rows(i)("Field") + "=0;" + vbCrLf
            End If
        Next
        str &= "//--下面是变量初始化end--" & vbCrLf & vbCrLf
        Return str
    End Function
    '从表中获取值
    Public Function getValueFromTable() As String
        Dim i As Integer
        Dim str As String = ""
        str &= "//--下面是从表中获取值的语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            str += dt.Rows(i)("Field") + "=cls_db.Str_sess(rs.getString(""" + dt.Rows(i)("Field") + """));" + vbCrLf

        Next
        str &= "//--下面是从表中获取值的语句end--" & vbCrLf & vbCrLf
        Return str
    End Function
    ''' <summary>
    ''' Emits the f_ variables for rows with add or formshow set; column lookup falls back to
    ''' case-insensitive matching, so "formshow" resolves to FormShow. A non-empty addValue becomes
    ''' a fixed literal; otherwise the value comes from the request. For example, Field title with
    ''' empty addValue gives f_title=cls_db.filterHtml(request.getParameter("txt_title"));
    ''' </summary>
    Public Function createRequst() As String
        Dim i As Integer
        Dim str As String = ""
        str &= "    	//--下面是requst语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") Or dt.Rows(i)("formshow") Then

                ' addValue is pasted inside Java double quotes as it stands, so it becomes a
                ' string literal in the generated page.
                If dt.Rows(i)("addValue") <> "" Then
                    str += "    	f_" + dt.Rows(i)("Field") + "=""" + dt.Rows(i)("addValue") + """;" + vbCrLf
                Else
                    str += "    	f_" + dt.Rows(i)("Field") + "=cls_db.filterHtml(request.getParameter(""txt_" + dt.Rows(i)("Field") + """));" + vbCrLf
                End If
            End If
        Next
        str &= "    	//--下面是requst语句end--" & vbCrLf & vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Builds the body of a JavaScript check for the form named pub_topic, covering rows with js
    ''' True. Per row, in this order, it may emit: copying the editor HTML into the field, an empty
    ''' check, a datetime check, a money check and a URL check. Each failing check shows an alert
    ''' with the caption and returns false. isDateTime, isMoney and IsURL must be defined by the
    ''' page that receives {check_js}.
    ''' </summary>
    Public Function CreateJS() As String
        Dim i As Integer
        Dim jscheck As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("js") = True Then
                ' The editor content is copied into txt_<Field> first, so the empty check emitted
                ' next for the same row tests the editor's current HTML.
                If dt.Rows(i)("html") = True Then
                    jscheck += "  document.pub_topic.txt_" + dt.Rows(i)("Field") + ".value = eWebEditor_" + dt.Rows(i)("Field") + ".getHTML();" + vbCrLf
                End If
                If dt.Rows(i)("jsnull") = True Then
                    jscheck += "  if(document.pub_topic.txt_" & dt.Rows(i)("Field") & ".value==''){" & vbCrLf
                    jscheck += "     alert('" & dt.Rows(i)("caption") & "不能为空！'); " & vbCrLf
                    ' No focus() call is emitted for html, htmlEditorMini or combox rows; the
                    ' alert and return false are still emitted.
                    If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False And dt.Rows(i)("EditType") <> "combox" Then
                        jscheck += "     document.pub_topic.txt_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    End If
                    jscheck &= "     return false; " & vbCrLf
                    jscheck &= "  }" & vbCrLf
                End If
                ' Exact type names decide the format checks: only Type "datetime" gets isDateTime
                ' and only "money" gets isMoney.
                If dt.Rows(i)("Type") = "datetime" Then
                    jscheck += "  if(!isDateTime(document.pub_topic.txt_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    jscheck += "     alert('" & dt.Rows(i)("caption") & "日期格式不正确！'); " & vbCrLf
                    jscheck += "     document.pub_topic.txt_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    jscheck &= "     return false; " & vbCrLf
                    jscheck &= "  }" & vbCrLf
                End If
                If dt.Rows(i)("Type") = "money" Then
                    jscheck += "  if(!isMoney(document.pub_topic.txt_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    jscheck += "     alert('" & dt.Rows(i)("caption") & "货币格式不正确！'); " & vbCrLf
                    jscheck += "     document.pub_topic.txt_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    jscheck &= "     return false; " & vbCrLf
                    jscheck &= "  }" & vbCrLf
                End If
                If dt.Rows(i)("jsurl") = True Then
                    jscheck += "  if(!IsURL(document.pub_topic.txt_" & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    jscheck += "     alert('" & dt.Rows(i)("caption") & "网址格式不正确！'); " & vbCrLf
                    jscheck += "     document.pub_topic.txt_" & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    jscheck &= "     return false; " & vbCrLf
                    jscheck &= "  }" & vbCrLf
                End If

            End If
        Next
        Return jscheck
    End Function


    '生成表单,modFlag=true表示生成修改页面的表单
    Public Function createForm(ByVal modFlag As Boolean) As String
        Dim str As String = ""
        Dim controlHTML As String = ""
        Dim i, j, k, z As Integer
        Dim comboxDatas() As String
        Dim comboxData, comboxvalue, comboxtext As String
        Dim listDatas() As String
        Dim listData, listvalue, listtext As String
        Dim optionDatas() As String
        Dim optionData, optionvalue, optiontext As String
        Dim checkDatas() As String
        Dim checkData, checkvalue, checktext As String
        Dim temp() As String
        For i = 0 To dt.Rows.Count - 1
            ' Rows with FormShow False produce no table row, even if their add or edit flags are
            ' set.
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString()
                    Case "textbox"
                        ' A multi-line textbox becomes a textarea with four rows; minLen supplies
                        ' the column count.
                        If dt.Rows(i)("multi") = True Then
                            If modFlag Then
                                controlHTML = "<textarea name=" & dt.Rows(i)("Field") & " cols=" & dt.Rows(i)("minLen") & " rows=4 id=" & dt.Rows(i)("Field") & "><%=" + dt.Rows(i)("Field") + "%></textarea>" + vbCrLf
                            Else
                                controlHTML = "<textarea name=" & dt.Rows(i)("Field") & " cols=" & dt.Rows(i)("minLen") & " rows=4 id=" & dt.Rows(i)("Field") & "></textarea>" & vbCrLf
                            End If
                        Else
                            ' With either HTML editor the value lives in a hidden input named
                            ' after the field, and the editor iframe added below is the visible
                            ' control.
                            If (dt.Rows(i)("html") = True) Or (dt.Rows(i)("htmlEditorMini") = True) Then
                                controlHTML = "<input type=""hidden"" name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " value=""<%=" + dt.Rows(i)("Field") + "%>"" />" + vbCrLf
                            Else
                                If modFlag Then
                                    controlHTML = "<input name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=" & dt.Rows(i)("minLen") & " maxlength=" & dt.Rows(i)("maxLen") & "  value='<%=" + dt.Rows(i)("Field") + "%>'/>" + vbCrLf
                                Else
                                    controlHTML = "<input name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=" & dt.Rows(i)("minLen") & " maxlength=" & dt.Rows(i)("maxLen") & "  value=''/>" & vbCrLf
                                End If
                            End If

                            ' The full editor is 450 pixels high and the mini editor 260. Both
                            ' pass the field name as the id query value to ewebeditor.htm.
                            If dt.Rows(i)("html") = True Then
                                controlHTML += "<br><iframe ID='eWebEditor_" & dt.Rows(i)("Field") & "' src='../eWebEditor/ewebeditor.htm?id=" & dt.Rows(i)("Field") & "&style=coolblue' frameborder=0 scrolling=no width=550 HEIGHT=450></iframe>"
                            End If
                            If dt.Rows(i)("htmlEditorMini") = True Then
                                controlHTML += "<br><iframe ID='eWebEditor_" & dt.Rows(i)("Field") & "' src='../eWebEditor/ewebeditor.htm?id=" & dt.Rows(i)("Field") & "&style=coolblue' frameborder=0 scrolling=no width=550 HEIGHT=260></iframe>"
                            End If
                            ' An upload row adds an iframe pointing to addpic.asp with
                            ' returnControl set to the field name, followed by fixed usage notes.
                            If dt.Rows(i)("upload") = True Then
                                controlHTML &= "<SPAN id=upfilets></SPAN><br>"
                                controlHTML += "<IFRAME frameborder=0 scrolling=no NAME=tt src='addpic.asp?returnControl=" & dt.Rows(i)("field") & "' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                controlHTML = controlHTML + "<BR>" & vbCrLf
                                controlHTML = controlHTML + "注意:<BR>" & vbCrLf
                                controlHTML = controlHTML + "1、请上传*.jpg,*.gif,*.bmp格式的文件<BR>" & vbCrLf
                                controlHTML = controlHTML + "2、大于1M的文件请用ftp上传到网站的/uppic目录下，然后在上面的文本框中输入文件名" & vbCrLf

                            End If
                        End If
                    Case "combox"
                        ' An empty comboxTable means static options parsed from comboxValue.
                        ' Otherwise the page builds the options at run time with
                        ' cls_db.createCombox, passing the table, the title, relation, tj and
                        ' orderby field names, and the current value.
                        If dt.Rows(i)("comboxTable") = "" Then
                            controlHTML = vbCrLf & "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                            comboxData = dt.Rows(i)("comboxValue")
                            ' Trim drops the outer whitespace, and splitting on CR leaves a
                            ' leading LF on every later piece, which is removed after parsing. For
                            ' example, "1|Yes" CRLF "2|No" gives the value/text pairs 1/Yes and
                            ' 2/No. Every piece must contain a pipe; otherwise IndexOf returns -1
                            ' and Substring throws.
                            comboxDatas = comboxData.Trim().Split(vbCr)
                            For j = 0 To comboxDatas.GetUpperBound(0)
                                comboxvalue = comboxDatas(j).Substring(0, comboxDatas(j).IndexOf("|"))
                                ' Taking everything from the first pipe to the end and then
                                ' dropping one character leaves all the text after the first pipe.
                                comboxtext = comboxDatas(j).Substring(comboxDatas(j).IndexOf("|"), comboxDatas(j).Length - comboxDatas(j).IndexOf("|")).Substring(1)
                                comboxvalue = comboxvalue.Replace(vbLf, "").Replace(vbCr, "")
                                comboxtext = comboxtext.Replace(vbLf, "").Replace(vbCr, "")
                                If modFlag Then
                                    ' In edit mode, a scriptlet compares the Java variable named
                                    ' after the field with this option's value and prints "
                                    ' selected" when they are equal.
                                    controlHTML += "<option value='" + comboxvalue + "' <%if(" + dt.Rows(i)("Field") + ".equals(""" + comboxvalue + """)){ out.print("" selected"");}%>>"
                                Else
                                    controlHTML &= "<option value='" + comboxvalue + "'>"
                                End If
                                controlHTML &= comboxtext & "</option>" & vbCrLf
                            Next
                            controlHTML &= "</select>" & vbCrLf
                        Else
                            controlHTML = vbCrLf & "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                            controlHTML += "<%=cls_db.createCombox(""SCOTT." & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTabletjField") & """, """ & dt.Rows(i)("comboxTableOrderbyField") & """," & dt.Rows(i)("Field") & ")%>" & vbCrLf
                            controlHTML &= "</select>" & vbCrLf

                        End If
                    Case "listbox"
                        ' The listbox follows the combox rules, except that it shows four rows and
                        ' writes its options without line breaks.
                        If dt.Rows(i)("listTable") = "" Then
                            controlHTML = "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=4>"
                            listData = dt.Rows(i)("listValue")
                            listDatas = listData.Trim().Split(vbCr)
                            For k = 0 To listDatas.GetUpperBound(0)
                                listvalue = listDatas(k).Substring(0, listDatas(k).IndexOf("|"))
                                listtext = listDatas(k).Substring(listDatas(k).IndexOf("|"), listDatas(k).Length - listDatas(k).IndexOf("|")).Substring(1)
                                listvalue = listvalue.Replace(vbLf, "").Replace(vbCr, "")
                                listtext = listtext.Replace(vbLf, "").Replace(vbCr, "")
                                If modFlag Then
                                    controlHTML += "<option value='" + listvalue + "' <%if(" + dt.Rows(i)("Field") + ".equals(""" + listvalue + """)){ out.print("" selected"");}%>>"
                                Else
                                    controlHTML &= "<option value='" + listvalue + "'>"
                                End If
                                controlHTML &= listtext & "</option>"
                            Next
                            controlHTML &= "</select>"
                        Else
                            controlHTML = "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=4>"
                            controlHTML += "<%=cls_db.createCombox(""SCOTT." & dt.Rows(i)("listTable") & """,""" & dt.Rows(i)("listTableTitleField") & """,""" & dt.Rows(i)("listTableRelationField") & """,""" & dt.Rows(i)("listTabletjField") & """, """ & dt.Rows(i)("listTableOrderbyField") & """," & dt.Rows(i)("Field") & ")%>"
                            controlHTML &= "</select>"
                        End If
                    Case "optionbox"
                        ' Radio options use the same "value|text" lines. The text removes CRLF
                        ' pairs, while the value removes every CR and LF, which takes away the LF
                        ' left at the start of each later piece.
                        optionData = dt.Rows(i)("optionValue")
                        optionDatas = optionData.Trim().Split(vbCr)
                        controlHTML = ""
                        For z = 0 To optionDatas.GetUpperBound(0)
                            optiontext = optionDatas(z).Substring(optionDatas(z).IndexOf("|"), optionDatas(z).Length - optionDatas(z).IndexOf("|")).Substring(1).Replace(vbCrLf, "")
                            optionvalue = optionDatas(z).Substring(0, optionDatas(z).IndexOf("|")).Replace(vbCr, "").Replace(vbLf, "")
                            If modFlag Then
                                controlHTML += "<input type=radio name=" & dt.Rows(i)("Field") & " value='" + optionvalue + "' <%if(" + dt.Rows(i)("Field") + ".equals(""" + optionvalue + """)){ out.print("" checked"");}%> />" + optiontext
                            Else
                                controlHTML += "<input type=radio name=" & dt.Rows(i)("Field") & " value='" + optionvalue + "' />" + optiontext

                            End If
                        Next

                    Case "checkbox"
                        checkData = dt.Rows(i)("checkValue")
                        ' Unlike the other lists, checkValue is split without Trim, so it must not
                        ' end with a line break: the last piece would have no pipe and Substring
                        ' would throw.
                        checkDatas = checkData.Split(vbCr)
                        controlHTML = ""
                        For z = 0 To checkDatas.GetUpperBound(0)

                            checktext = checkDatas(z).Substring(checkDatas(z).IndexOf("|"), checkDatas(z).Length - checkDatas(z).IndexOf("|")).Substring(1).Replace(vbCrLf, "")
                            checkvalue = checkDatas(z).Substring(0, checkDatas(z).IndexOf("|")).Replace(vbCr, "").Replace(vbLf, "")
                            If modFlag Then
                                controlHTML += "<input type=checkbox name=" & dt.Rows(i)("Field") & " value='" + checkvalue + "' <%if(" + dt.Rows(i)("Field") + ".equals(""" + checkvalue + """)){ out.print("" checked"");}%>  />" + checktext
                            Else
                                controlHTML += "<input type=checkbox name=" & dt.Rows(i)("Field") & " value='" + checkvalue + "' />" + checktext

                            End If
                        Next

                End Select
                ' Each table row has the caption cell, then the control followed by the tip from
                ' the row's tip column inside a span with id control_tip.
                str = str & "<tr>" & vbCrLf
                str += "<td align=right>" + dt.Rows(i)("caption") + ":</td><td align=left>" + controlHTML + "<span id='control_tip'>" + dt.Rows(i)("tip") + "</span>" + "</td>"
                str = str & vbCrLf + "</tr>" & vbCrLf
            End If
        Next
        temp = New String(1) {}
        temp = all.FindKey(dt)
        Return str
    End Function

    ''' <summary>
    ''' Builds the delete code placed in {delcode}. all.FindKey(dt) supplies the key column in
    ''' element 0, or a sentinel string, and a type flag in element 1. The generated code first
    ''' selects the record, deletes any files named in its upload (../uppic/) or uploadVedio
    ''' (../Video/) columns, and then runs a DELETE built from the same query.
    ''' </summary>
    Private Function createDel() As String
        Dim current As String = ""
        Dim i As Integer
        Dim temp() As String
        temp = New String(1) {}

        temp = all.FindKey(dt)

        current = "   //--下面是del语句start--" & vbCrLf
        ' The generated code expects a Java string variable named after the key column. When
        ' element 1 is "1", the key is quoted with single quotes doubled; otherwise it is parsed
        ' with Long.parseLong and compared as a number.
        If temp(0) <> "无" Then

            If temp(1) = "1" Then
                current = current & "   sql = ""select  * from SCOTT." + dt.TableName + " where " + temp(0) + "='""+" & temp(0) & ".replace(""'"", ""''"")+""'"";" & vbCrLf
            Else
                current = current & "   sql = ""select  * from SCOTT." + dt.TableName + " where " + temp(0) + "=""+Long.parseLong(" & temp(0) & ");" & vbCrLf
            End If
        Else
            ' When FindKey returns the sentinel, the query falls back to the first row returned
            ' (rownum = 1).
            current = current & "   sql = ""select  * from SCOTT." + dt.TableName + " where rownum = 1"";" & vbCrLf
        End If
        current = current & "    ResultSet rsd = cls_db.OpenSql(sql);" & vbCrLf
        current = current & "    if (rsd.next()) {" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            ' Each upload or uploadVedio row adds one file deletion. The path is the application's
            ' real path for the folder joined with the trimmed stored file name.
            If dt.Rows(i)("upload") = True Then
                current += "         //删除图片" & vbCrLf
                current = current & "         new java.io.File(application.getRealPath(""../uppic/"" + rsd.getString(""" & dt.Rows(i)("Field") & """).trim())).delete();" & vbCrLf & vbCrLf
            End If
            If dt.Rows(i)("uploadVedio") = True Then
                current += "         //删除图片" & vbCrLf
                current = current & "         new java.io.File(application.getRealPath(""../Video/"" + rsd.getString(""" & dt.Rows(i)("Field") & """).trim())).delete();" & vbCrLf & vbCrLf
            End If
        Next
        ' The DELETE reuses the WHERE clause by cutting the select at " from ". For example,
        ' "select  * from SCOTT.NEWS where ID=5" becomes "delete from SCOTT.NEWS where ID=5". It
        ' runs only when rsd.next() found the record.
        current = current & "    cls_db.ExecSql(""delete"" + sql.substring(sql.indexOf("" from "")));" & vbCrLf
        current = current & "    }" & vbCrLf
        current = current & "   //--下面是del语句end--" & vbCrLf
        Return current
    End Function

    ''' <summary>
    ''' Reads jsp\gl_listAdd.jsp from the startup folder as UTF-8 and fills its placeholders.
    ''' String.Replace changes every occurrence of a token and ignores tokens absent from the
    ''' template, and a missing template file makes the reader throw.
    ''' </summary>
    Public Function create_gl_list_add() As String
        Dim str As String
        Dim sr As New System.IO.StreamReader(Application.StartupPath + "\jsp\gl_listAdd.jsp", System.Text.Encoding.UTF8)
        str = sr.ReadToEnd()
        sr.Close()

        str = str.Replace("{tablename}", dt.TableName)
        str = str.Replace("{primaryKey}", all.FindKey(dt)(0))
        str = str.Replace("{check_js}", CreateJS())
        ' The form is always built in edit mode, so every control carries the scriptlets that
        ' refill it from the field variables.
        str = str.Replace("{form}", createForm(True))

        Dim i As Integer
        Dim var_define1 As String = ""
        Dim var_define2 As String = ""
        ' Only rows with add True are declared, once as the plain field variable and once as the
        ' f_ variable that createRequst and the SQL builders read.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                var_define1 += "String " + dt.Rows(i)("field") + "="""";" + vbCrLf
                var_define2 += "String f_" + dt.Rows(i)("field") + "="""";" + vbCrLf
            End If
        Next
        str = str.Replace("{var_define1}", var_define1)
        str = str.Replace("{var_define2}", var_define2)


        str = str.Replace("{request}", createRequst())

        Dim jsp_check As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' A server-side empty check is emitted only for rows where both jsnull and js are
            ' True. When one fails, the page shows an alert, goes back one page and stops.
            If dt.Rows(i)("jsnull") = True And dt.Rows(i)("js") = True Then
                jsp_check += "          if (f_" + dt.Rows(i)("field") + "==""""){" + vbCrLf
                jsp_check += "             msg=""" + dt.Rows(i)("caption") + "不能为空!"";" + vbCrLf
                jsp_check &= "             out.print(""<script>alert('""+msg+""');history.go(-1);</script>"");" & vbCrLf
                jsp_check &= "             return;" & vbCrLf
                jsp_check &= "          }" & vbCrLf

            End If
        Next
        str = str.Replace("{jsp_check}", jsp_check)


        Dim control_clear As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' {control_clear} resets the variable of every FormShow row to an empty string.
            If dt.Rows(i)("FormShow") = True Then
                control_clear += dt.Rows(i)("field") + "="""";" + vbCrLf
            End If
        Next
        str = str.Replace("{control_clear}", control_clear)
        ' The add and mod existence checks, the INSERT and the UPDATE are all built here, so one
        ' page holds both the insert and the update paths.
        str = str.Replace("{sql_exsit_insert}", createCheckExist("add"))
        str = str.Replace("{sql_insert}", createInsert())

        str = str.Replace("{sql_exsit_update}", createCheckExist("mod"))
        str = str.Replace("{sql_update}", createUpdate())


        Dim set_control_value As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                ' A CLOB column is read through getClob and cls_db.getStrClob; other columns use
                ' getString through Str_sess.
                If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                    set_control_value += dt.Rows(i)("field") + "=cls_db.getStrClob(rs.getClob(""" + dt.Rows(i)("field") + """));" + vbCrLf
                Else
                    set_control_value += dt.Rows(i)("field") + "=cls_db.Str_sess(rs.getString(""" + dt.Rows(i)("field") + """));" + vbCrLf
                End If
            End If
        Next
        str = str.Replace("{set_control_value}", set_control_value)


        ' When a FormShow row has Type CLOB, the plain ExecSql call is replaced by the overload
        ' that also passes that field's value, matching the single "?" emitted by createInsert and
        ' createUpdate. If several CLOB rows exist, the last one in table order wins.
        Dim exec_sql As String = "cls_db.ExecSql(sql)==1"
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                    exec_sql = "cls_db.ExecSql(sql, cls_db.toChinese(f_" + dt.Rows(i)("field") + ")) == 1"
                End If
            End If
        Next
        str = str.Replace("{exec_sql}", exec_sql)

        Return str


    End Function
    ''' <summary>
    ''' Fills the same placeholders as the parameterless version, but in template text supplied by
    ''' the caller and with indented output. Its server-side empty checks use equals("") and can be
    ''' limited by the row's js_condition rules.
    ''' </summary>
    Public Function create_gl_list_add(ByVal s1 As String) As String
        s1 = s1.Replace("{tablename}", dt.TableName)
        s1 = s1.Replace("{primaryKey}", all.FindKey(dt)(0))
        s1 = s1.Replace("{check_js}", CreateJS())
        s1 = s1.Replace("{form}", createForm(True))

        Dim i As Integer
        Dim var_define1 As String = ""
        Dim var_define2 As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                var_define1 += "String " + dt.Rows(i)("field") + "="""";" + vbCrLf
                ' The f_ declarations carry a leading tab so they line up inside the template's
                ' method body.
                var_define2 += "    	String f_" + dt.Rows(i)("field") + "="""";" + vbCrLf
            End If
        Next
        s1 = s1.Replace("{var_define1}", var_define1)
        s1 = s1.Replace("{var_define2}", var_define2)


        s1 = s1.Replace("{request}", createRequst())

        Dim jsp_check As String = ""
        For i = 0 To dt.Rows.Count - 1

            ' str collects this row's js_condition expression and is reset for every row, so
            ' conditions never leak to the next field.
            Dim str As String = ""

            If dt.Rows(i)("js_condition").ToString() <> "" Then


                ' js_condition holds one rule per line, split on CR. Each rule starts with a
                ' connector character, then has a comma, a field name, and a tail that starts at 不
                ' or at 为.
                Dim js_condtion() As String = dt.Rows(i)("js_condition").ToString().Split(vbCr)
                Dim j As Integer
                For j = 0 To js_condtion.Length - 1
                    If js_condtion(j) <> "" Then
                        Dim smJs As String = js_condtion(j).Trim()
                        ' Only the first character decides the connector: 或 gives "||", and any
                        ' other character gives "&&".
                        Dim char1 As String = smJs.Substring(0, 1) '或|且
                        Dim char2 As String = ""
                        Dim char3 As String = ""

                        ' The field name is the text between the first comma and 不 when 不 appears,
                        ' otherwise between the comma and 为. A rule containing neither makes
                        ' Substring throw.
                        If smJs.IndexOf("不") <> -1 Then
                            char2 = smJs.Substring(smJs.IndexOf(",") + 1, smJs.IndexOf("不") - (smJs.IndexOf(",") + 1))
                            char3 = smJs.Substring(smJs.IndexOf("不"))
                        Else
                            char2 = smJs.Substring(smJs.IndexOf(",") + 1, smJs.IndexOf("为") - (smJs.IndexOf(",") + 1))
                            char3 = smJs.Substring(smJs.IndexOf("为"))
                        End If


                        If (char1 = "或") Then
                            char1 = " || "
                        Else
                            char1 = " && "
                        End If

                        char2 = "f_" & char2 & ""

                        ' Only the exact tail 为空 gives an equals("") test. Every other tail gives
                        ' the negated test.
                        If (char3 = "为空") Then
                            char3 = char2 & ".equals("""") "
                        Else
                            char3 = "!" & char2 & ".equals("""")  "
                        End If

                        ' For example, the rules "或,title为空" and "且,author不为空" produce
                        ' f_title.equals("") followed by && !f_author.equals(""). The first rule's
                        ' connector is dropped because nothing comes before it.
                        If (str = "") Then
                            str &= char3
                        Else
                            str &= char1 & char3
                        End If


                    End If

                Next j


            End If

            ' The combined rules are wrapped as " (...) && ", so the empty check for this field
            ' runs only when the rules hold.
            If str <> "" Then
                str = " (" & str & ") && "
            End If

            If dt.Rows(i)("jsnull") = True And dt.Rows(i)("js") = True Then


                ' With no rules, str is empty and the test is simply f_<field>.equals("").
                jsp_check += "          if (" + str & "f_" + dt.Rows(i)("field") + ".equals("""")){" + vbCrLf
                jsp_check += "             msg=""" + dt.Rows(i)("caption") + "不能为空!"";" + vbCrLf
                jsp_check &= "             out.print(""<script>alert('""+msg+""');history.go(-1);</script>"");" & vbCrLf
                jsp_check &= "             return;" & vbCrLf
                jsp_check &= "          }" & vbCrLf

            End If
        Next
        s1 = s1.Replace("{jsp_check}", jsp_check)


        Dim control_clear As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                ' Unlike the parameterless version, each reset line is indented to sit inside the
                ' template's block.
                control_clear += "                 " & dt.Rows(i)("field") + "="""";" + vbCrLf
            End If
        Next
        s1 = s1.Replace("{control_clear}", control_clear)
        s1 = s1.Replace("{sql_exsit_insert}", createCheckExist("add"))
        s1 = s1.Replace("{sql_insert}", createInsert())

        s1 = s1.Replace("{sql_exsit_update}", createCheckExist("mod"))
        s1 = s1.Replace("{sql_update}", createUpdate())


        Dim set_control_value As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                    set_control_value += vbTab & "   " & dt.Rows(i)("field") + "=cls_db.getStrClob(rs.getClob(""" + dt.Rows(i)("field") + """));" + vbCrLf
                Else
                    set_control_value += vbTab & "   " & dt.Rows(i)("field") + "=cls_db.Str_sess(rs.getString(""" + dt.Rows(i)("field") + """));" + vbCrLf
                End If
            End If
        Next
        s1 = s1.Replace("{set_control_value}", set_control_value)


        ' Same CLOB rule as the parameterless version: the last FormShow CLOB row decides which
        ' value goes to the ExecSql overload.
        Dim exec_sql As String = "cls_db.ExecSql(sql)==1"
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                    exec_sql = "cls_db.ExecSql(sql, cls_db.toChinese(f_" + dt.Rows(i)("field") + ")) == 1"
                End If
            End If
        Next
        s1 = s1.Replace("{exec_sql}", exec_sql)

        Return s1


    End Function

    ''' <summary>
    ''' Builds a list page from jsp\list.jsp. It returns "" after a message box when no seekby field
    ''' exists, while a missing orderby only warns and leaves out ORDER BY. It then builds the
    ''' header and value cells of dataListShow rows, the lookup arrays for static comboxes, the
    ''' delete code, and the keyword and dropdown search code. It also writes viewValue into dt, and
    ''' that value stays there after the call.
    ''' </summary>
    Public Function create_list(ByVal aspfile As String, ByVal aspModifyFile As String) As String

        Dim str As String
        Dim sr As New System.IO.StreamReader(Application.StartupPath + "\jsp\list.jsp", System.Text.Encoding.UTF8)
        str = sr.ReadToEnd()
        sr.Close()

        str = str.Replace("{tablename}", dt.TableName)
        str = str.Replace("{aspfile}", aspfile)
        str = str.Replace("{primaryKey}", all.FindKey(dt)(0))

        Dim keyword As String = getSeekby()
        If keyword = "" Then
            ' The message box blocks until closed, so this generator has to run on the UI thread.
            MessageBox.Show(dt.TableName + "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return "" '结束
        End If
        ' keyword is reused here to hold the orderby field; the search field only had to be
        ' non-empty.
        keyword = getOrderby()
        If keyword = "" Then
            MessageBox.Show(dt.TableName + "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            str = str.Replace("{orderby}", "")
        Else
            str = str.Replace("{orderby}", " order by " & keyword & " desc")
        End If

        Dim i, j As Integer
        Dim columnTitle, columnValue As String
        columnTitle = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                columnTitle &= "          <TD ALIGN=""center"" BGCOLOR=""#6ACA68""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("caption") & "</FONT></TD>" & vbCrLf
            End If
        Next
        str = str.Replace("{columnTitle}", columnTitle)
        str = str.Replace("{aspModifyFile}", aspModifyFile)

        '生成组合框所用到的数据
        Dim comboxDatas() As String
        Dim comboxData, comboxvalue, comboxtext As String
        Dim combox_data_str As String = ""
        ' Only combox rows with a static comboxValue get a Java array. Its size is the number of
        ' pieces after splitting on CR, and each slot holds a value and a text.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                comboxData = dt.Rows(i)("comboxValue")
                comboxDatas = comboxData.Split(vbCr)
                combox_data_str += "//生成组合框数据" & dt.Rows(i)("caption") & vbCrLf

                combox_data_str += "String comboxdata_" & dt.Rows(i)("Field") & "[][] = new String[" & comboxDatas.Length & "][2];" & vbCrLf
                For j = 0 To comboxDatas.Length - 1
                    ' A pipe at index 0 (an empty value) or no pipe at all skips the entry with a
                    ' warning, which leaves that array slot null in the generated Java.
                    If comboxDatas(j).IndexOf("|") > 0 Then
                        comboxDatas(j) = comboxDatas(j).Replace(vbCrLf, "")
                        ' Splitting on every pipe keeps only the text up to a second pipe: "1|a|b"
                        ' gives the text "a".
                        Dim temp1() As String = comboxDatas(j).Split("|")
                        comboxtext = temp1(1)
                        comboxvalue = temp1(0).Replace(vbLf, "").Replace(vbLf, "")


                        combox_data_str += "comboxdata_" & dt.Rows(i)("Field") & "[" & j & "][0] = """ + comboxvalue + """;" & vbCrLf
                        combox_data_str += "comboxdata_" & dt.Rows(i)("Field") & "[" & j & "][1] = """ + comboxtext + """;" & vbCrLf
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If

                Next
                ' Writing viewValue into dt lets the cell loop below use the array lookup. Because
                ' dt is shared, the stored expression is still there on later calls.
                dt.Rows(i)("viewValue") = "db.getComboxTitle(comboxdata_" & dt.Rows(i)("Field") & ",cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """)))"
            End If
        Next
        str = str.Replace("{combox_data}", combox_data_str)


        columnValue = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                '如果有组合框数据
                If dt.Rows(i)("viewValue") <> "" Then
                    columnValue &= "          <TD ALIGN=""left"">&nbsp;<%=" + dt.Rows(i)("viewValue") + "%>&nbsp;</TD>" & vbCrLf

                Else

                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            ' A table-backed combox shows its title at run time through
                            ' db.getComboxTitle, using the lookup table, relation field, title
                            ' field, stored value and tj field.
                            columnValue &= "          <TD ALIGN=""left""><%=db.getComboxTitle(""SCOTT." & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """)),""" & dt.Rows(i)("comboxTabletjField") & """ )%></TD>" & vbCrLf
                        Case "optionbox"
                            columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                        Case "textbox"
                            ' Like "*DATE*" on the upper-cased type matches DATE and any type name
                            ' containing it; those cells are read with getDate and formatted by
                            ' db.getDateFormat.
                            If dt.Rows(i)("type").ToString().ToUpper() Like "*DATE*" Then
                                columnValue &= "          <TD ALIGN=""left""><%=db.getDateFormat(rs.getDate(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                            Else
                                columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                            End If

                        Case Else
                            columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf


                    End Select

                End If
            End If

        Next
        str = str.Replace("{columnValue}", columnValue)
        str = str.Replace("{delcode}", createDel())


        ' Every textbox search field adds an OR'd LIKE test on the keyword, and Substring(4)
        ' removes the leading " or ". For example, title and body give tj=" and (title like
        ' '%"+keyword+"%' or body like '%"+keyword+"%')"; with none, tj="".
        Dim seek_code As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "textbox" And dt.Rows(i)("seekby") = True Then
                seek_code += " or " & dt.Rows(i)("Field") & " like '%""+keyword+""%'"
            End If
        Next
        seek_code = "       tj=""" & If(seek_code = "", "", " and (" & seek_code.Substring(4) & ")") & """;"

        Dim seek_combox As String = ""
        Dim seek_event As String = ""
        Dim seek_init As String = ""
        Dim seek_combox_code As String = ""
        ' Each combox search field adds three things: code that reads the request parameter and
        ' defaults it to "", a dropdown for the search bar, and a filter that adds an AND
        ' condition only when a value was chosen.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("seekby") = True Then
                seek_init += "String " & dt.Rows(i)("Field") & "= request.getParameter(""" & dt.Rows(i)("Field") & """); " & vbCrLf
                seek_init += "if(" & dt.Rows(i)("Field") & "==null){" & vbCrLf
                seek_init += "" & dt.Rows(i)("Field") & "="""";" & vbCrLf
                seek_init &= "}" & vbCrLf

                If dt.Rows(i)("comboxTable") = "" Then
                    seek_combox += dt.Rows(i)("caption") & ":<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                    ' Trim is applied here before splitting, so a trailing line break in
                    ' comboxValue does not produce an extra empty option.
                    comboxData = Trim(dt.Rows(i)("comboxValue"))
                    comboxDatas = comboxData.Split(vbCr)
                    For j = 0 To comboxDatas.Length - 1
                        If comboxDatas(j).IndexOf("|") > 0 Then
                            comboxDatas(j) = comboxDatas(j).Replace(vbCrLf, "")
                            Dim temp1() As String = comboxDatas(j).Split("|")
                            comboxtext = temp1(1)
                            comboxvalue = temp1(0).Replace(vbLf, "")
                            seek_combox &= "<option Value=""" + comboxvalue + """>" + comboxtext + "</option>" & vbCrLf
                        Else
                            MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next
                    seek_combox = seek_combox & "</select>" & vbCrLf

                Else
                    seek_combox += dt.Rows(i)("caption") & ":<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf & "<%=db.createCombox(""SCOTT." & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTabletjField") & """, """ & dt.Rows(i)("comboxTableOrderbyField") & """," & dt.Rows(i)("Field") & ")%></select>" & vbCrLf
                End If
                seek_combox_code += "        if (" & dt.Rows(i)("Field") & " != null&&!" & dt.Rows(i)("Field") & ".equals(""""))" & vbCrLf
                seek_combox_code &= "        {" & vbCrLf
                ' The chosen value has its single quotes doubled and is compared with LIKE but no
                ' wildcards.
                seek_combox_code += "            tj += "" and " & dt.Rows(i)("Field") & " like '"" + " & dt.Rows(i)("Field") & ".replace(""'"", ""''"")+""'"";" & vbCrLf
                seek_combox_code &= "        }" & vbCrLf
            End If
        Next

        str = str.Replace("{seek_combox_code}", seek_combox_code)

        str = str.Replace("{seek_combox}", seek_combox)
        ' seek_event is never filled, so {seek_event} is always replaced with an empty string.
        str = str.Replace("{seek_event}", seek_event)
        str = str.Replace("{seek_code}", seek_code)
        str = str.Replace("{seek_init}", seek_init)

        Return str + vbCrLf
    End Function

    ''' <summary>
    ''' Performs the same steps as create_list on jsp\gl_list.jsp: the same seekby abort, orderby
    ''' warning, column cells, combox arrays, viewValue updates, delete code and search code.
    ''' </summary>
    Public Function create_gl_list(ByVal aspfile As String, ByVal aspModifyFile As String) As String

        Dim str As String
        Dim sr As New System.IO.StreamReader(Application.StartupPath + "\jsp\gl_list.jsp", System.Text.Encoding.UTF8)
        str = sr.ReadToEnd()
        sr.Close()

        str = str.Replace("{tablename}", dt.TableName)
        str = str.Replace("{aspfile}", aspfile)
        str = str.Replace("{primaryKey}", all.FindKey(dt)(0))

        Dim keyword As String = getSeekby()
        If keyword = "" Then
            MessageBox.Show(dt.TableName + "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' As in create_list, a missing search field ends generation with an empty result
            ' before any columns are built.
            Return "" '结束
        End If
        keyword = getOrderby()
        If keyword = "" Then
            MessageBox.Show(dt.TableName + "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            str = str.Replace("{orderby}", "")
        Else
            str = str.Replace("{orderby}", " order by " & keyword & " desc")
        End If

        Dim i, j As Integer
        Dim columnTitle, columnValue As String
        columnTitle = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                columnTitle &= "          <TD ALIGN=""center"" BGCOLOR=""#6ACA68""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("caption") & "</FONT></TD>" & vbCrLf
            End If
        Next
        str = str.Replace("{columnTitle}", columnTitle)
        str = str.Replace("{aspModifyFile}", aspModifyFile)

        '生成组合框所用到的数据
        Dim comboxDatas() As String
        Dim comboxData, comboxvalue, comboxtext As String
        Dim combox_data_str As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                comboxData = dt.Rows(i)("comboxValue")
                comboxDatas = comboxData.Split(vbCr)
                combox_data_str += "//生成组合框数据" & dt.Rows(i)("caption") & vbCrLf

                combox_data_str += "String comboxdata_" & dt.Rows(i)("Field") & "[][] = new String[" & comboxDatas.Length & "][2];" & vbCrLf
                For j = 0 To comboxDatas.Length - 1
                    If comboxDatas(j).IndexOf("|") > 0 Then
                        comboxDatas(j) = comboxDatas(j).Replace(vbCrLf, "")
                        Dim temp1() As String = comboxDatas(j).Split("|")
                        comboxtext = temp1(1)
                        comboxvalue = temp1(0).Replace(vbLf, "").Replace(vbLf, "")


                        combox_data_str += "comboxdata_" & dt.Rows(i)("Field") & "[" & j & "][0] = """ + comboxvalue + """;" & vbCrLf
                        combox_data_str += "comboxdata_" & dt.Rows(i)("Field") & "[" & j & "][1] = """ + comboxtext + """;" & vbCrLf
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                Next
                ' This viewValue is the same one create_list writes, so running either builder
                ' leaves dt changed for the other.
                dt.Rows(i)("viewValue") = "db.getComboxTitle(comboxdata_" & dt.Rows(i)("Field") & ",cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """)))"
            End If
        Next
        str = str.Replace("{combox_data}", combox_data_str)


        columnValue = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                '如果有组合框数据
                If dt.Rows(i)("viewValue") <> "" Then
                    columnValue &= "          <TD ALIGN=""left"">&nbsp;<%=" + dt.Rows(i)("viewValue") + "%>&nbsp;</TD>" & vbCrLf

                Else

                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            columnValue &= "          <TD ALIGN=""left""><%=db.getComboxTitle(""SCOTT." & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """)),""" & dt.Rows(i)("comboxTabletjField") & """ )%></TD>" & vbCrLf
                        Case "optionbox"
                            columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                        Case "textbox"
                            If dt.Rows(i)("type").ToString().ToUpper() Like "*DATE*" Then
                                columnValue &= "          <TD ALIGN=""left""><%=db.getDateFormat(rs.getDate(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                            Else
                                columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf
                            End If

                        Case Else
                            columnValue &= "          <TD ALIGN=""left""><%=cls_db.Str_sess(rs.getString(""" & dt.Rows(i)("Field") & """))%></TD>" & vbCrLf


                    End Select

                End If
            End If

        Next
        str = str.Replace("{columnValue}", columnValue)
        str = str.Replace("{delcode}", createDel())


        Dim seek_code As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "textbox" And dt.Rows(i)("seekby") = True Then
                seek_code += " or " & dt.Rows(i)("Field") & " like '%""+keyword+""%'"
            End If
        Next
        ' Substring(4) removes the first " or "; with no textbox search fields the condition
        ' string stays empty.
        seek_code = "       tj=""" & If(seek_code = "", "", " and (" & seek_code.Substring(4) & ")") & """;"

        Dim seek_combox As String = ""
        Dim seek_event As String = ""
        Dim seek_init As String = ""
        Dim seek_combox_code As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("seekby") = True Then
                seek_init += "String " & dt.Rows(i)("Field") & "= request.getParameter(""" & dt.Rows(i)("Field") & """); " & vbCrLf
                seek_init += "if(" & dt.Rows(i)("Field") & "==null){" & vbCrLf
                seek_init += "" & dt.Rows(i)("Field") & "="""";" & vbCrLf
                seek_init &= "}" & vbCrLf

                If dt.Rows(i)("comboxTable") = "" Then
                    seek_combox += dt.Rows(i)("caption") & ":<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                    comboxData = Trim(dt.Rows(i)("comboxValue"))
                    comboxDatas = comboxData.Split(vbCr)
                    For j = 0 To comboxDatas.Length - 1
                        If comboxDatas(j).IndexOf("|") > 0 Then
                            comboxDatas(j) = comboxDatas(j).Replace(vbCrLf, "")
                            Dim temp1() As String = comboxDatas(j).Split("|")
                            comboxtext = temp1(1)
                            comboxvalue = temp1(0).Replace(vbLf, "")
                            seek_combox &= "<option Value=""" + comboxvalue + """>" + comboxtext + "</option>" & vbCrLf
                        Else
                            MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next
                    seek_combox = seek_combox & "</select>" & vbCrLf

                Else
                    seek_combox += dt.Rows(i)("caption") & ":<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf & "<%=db.createCombox(""SCOTT." & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTabletjField") & """, """ & dt.Rows(i)("comboxTableOrderbyField") & """," & dt.Rows(i)("Field") & ")%></select>" & vbCrLf
                End If
                seek_combox_code += "        if (" & dt.Rows(i)("Field") & " != null&&!" & dt.Rows(i)("Field") & ".equals(""""))" & vbCrLf
                seek_combox_code &= "        {" & vbCrLf
                seek_combox_code += "            tj += "" and " & dt.Rows(i)("Field") & " like '"" + " & dt.Rows(i)("Field") & ".replace(""'"", ""''"")+""'"";" & vbCrLf
                seek_combox_code &= "        }" & vbCrLf
            End If
        Next

        str = str.Replace("{seek_combox_code}", seek_combox_code)

        str = str.Replace("{seek_combox}", seek_combox)
        str = str.Replace("{seek_event}", seek_event)
        str = str.Replace("{seek_code}", seek_code)
        str = str.Replace("{seek_init}", seek_init)

        Return str + vbCrLf
    End Function

    '是否存在代码
    Public Function createCheckExist(ByVal flag As String) As String
        Dim i As Integer
        Dim current As String = ""
        '如果生成添加时检测字段值是否存在的代码
        If flag = "add" Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("addCheckExist") = True Then
                    current = current & "            //检查是否重复" & vbCrLf
                    ' The f_ value sits between single quotes as it stands, with no quote
                    ' doubling.
                    current += "            sql = ""select * from SCOTT." + dt.TableName + " where " & dt.Rows(i)("field") & "='"" + f_" & dt.Rows(i)("field") & "+""'"";" & vbCrLf
                    current = current & "            rs = cls_db.OpenSql(sql);" & vbCrLf
                    current = current & "" & vbCrLf
                    current = current + "            if (rs.next()){" & vbCrLf
                    current += "               msg = """ & dt.Rows(i)("caption") & "不能重复，请重新输入!"";" & vbCrLf
                    current = current + "               out.print(""<script>alert('""+msg+""');history.go(-1);</script>"");" & vbCrLf
                    current = current + "               return;" & vbCrLf
                    current = current + "            }" & vbCrLf
                End If
            Next

        End If

        If flag = "mod" Then
            ' Element 0 of FindKey is used as both the key column name and the Java variable
            ' holding the current key value.
            Dim temp() As String = all.FindKey(dt)
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("editCheckExist") = True Then
                    current = current & "            //检查是否重复" & vbCrLf
                    ' Both branches emit the same text, so the key is compared as a quoted string
                    ' whatever element 1 holds.
                    If temp(1) = "1" Then
                        current += "            sql = ""select * from SCOTT." + dt.TableName + " where " + temp(0) + "<>'"" + " + temp(0) + ".replace(""'"", ""''"") + ""' and " & dt.Rows(i)("field") & "='"" + f_" & dt.Rows(i)("field") & "+""'"";" & vbCrLf
                    Else
                        current += "            sql = ""select * from SCOTT." + dt.TableName + " where " + temp(0) + "<>'"" + " + temp(0) + ".replace(""'"", ""''"") + ""' and " & dt.Rows(i)("field") & "='"" + f_" & dt.Rows(i)("field") & "+""'"";" & vbCrLf
                    End If
                    current = current & "            rs = cls_db.OpenSql(sql);" & vbCrLf
                    current = current & "" & vbCrLf
                    current = current + "            if (rs.next()){" & vbCrLf
                    current += "               msg = """ & dt.Rows(i)("caption") & "不能重复，请重新输入!"";" & vbCrLf
                    current = current + "               out.print(""<script>alert('""+msg+""');history.go(-1);</script>"");" & vbCrLf
                    current = current + "               return;" & vbCrLf
                    current = current + "            }" & vbCrLf
                End If
            Next

        End If
        Return current
    End Function


    '返回一个完整的select语句
    Public Function createSelect() As String
        Dim i As Integer
        Dim selStr As String
        Dim str As String = ""
        str = str & "--下面是select语句start--" & vbCrLf

        '生成sql语句
        selStr = ""
        selStr = selStr + "select "
        For i = 0 To dt.Rows.Count - 1
            selStr += "a." + dt.Rows(i)("Field") + ","
        Next
        selStr = selStr.Substring(0, selStr.Length - 1)
        str = str + selStr + " from SCOTT." + dt.TableName + " as a" & vbCrLf


        str = str & "--下面是select语句end--" & vbCrLf & vbCrLf
        Return str
    End Function

    'SampleInsert insert="insert into forum (title,logo,display_order) values (<id>, <title>,<logo>,<display_order>)"

    Public Function createInsert() As String
        Dim i As Integer
        Dim insertSql, insertStr, valueStr As String
        Dim str As String = ""
        insertStr = ""
        valueStr = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                insertStr += dt.Rows(i)("Field") + ","
                ' The date test runs first, so any type name containing "date" is always treated
                ' as a date.
                If dt.Rows(i)("Type").ToString().ToLower() Like "*date*" Then
                    valueStr += "TO_DATE('""+f_" + dt.Rows(i)("Field") + ".replace(""'"", ""''"")+""','YYYY-MM-DD'),"
                ElseIf dt.Rows(i)("Type").ToString().ToLower() Like "*char*" Or dt.Rows(i)("Type").ToString().ToLower() Like "*text*" Or dt.Rows(i)("Type").ToString().ToLower() Like "*clob*" Then
                    ' Only a type that is exactly CLOB, in any case, becomes a "?" parameter,
                    ' filled by the ExecSql overload chosen in the page builders. Other names
                    ' containing clob are quoted like text.
                    If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                        valueStr = valueStr & "?,"
                    Else
                        valueStr += "'""+cls_db.toChinese(f_" + dt.Rows(i)("Field") + ")+""',"
                    End If
                Else
                    valueStr += "'""+f_" + dt.Rows(i)("Field") + ".replace(""'"", ""''"")+""',"
                End If

            End If
        Next
        ' TrimEnd removes the trailing comma. With no add rows, both lists come out empty: "()"
        ' values "()".
        insertStr = insertStr.TrimEnd(","c)
        valueStr = valueStr.TrimEnd(","c)
        insertSql = "sql=""" + "insert into SCOTT." + dt.TableName + "(" + insertStr + ") values (" + valueStr + ")"";" & vbCrLf
        str = str + insertSql
        Return str

    End Function

    'SampleUpdate insert="update forum set title=<title>, logo=<logo>,display_order=<display_order>
    Public Function createUpdate() As String
        Dim i As Integer
        Dim updateStr As String
        Dim temp() As String
        Dim str As String = ""

        updateStr = ""
        updateStr = "sql=""update SCOTT." + dt.TableName + " set "
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("edit") = True Then
                If dt.Rows(i)("Type").ToString().ToLower() Like "*date*" Then
                    updateStr += dt.Rows(i)("Field") + "=TO_DATE('""+f_" + dt.Rows(i)("Field") + ".replace(""'"", ""''"")+""','YYYY-MM-DD'),"
                ElseIf dt.Rows(i)("Type").ToString().ToLower() Like "*char*" Or dt.Rows(i)("Type").ToString().ToLower() Like "*text*" Or dt.Rows(i)("Type").ToString().ToLower() Like "*clob*" Or dt.Rows(i)("Type").ToString().ToLower() Like "*date*" Then
                    If dt.Rows(i)("Type").ToString().ToUpper() = "CLOB" Then
                        updateStr += dt.Rows(i)("Field") + "=?,"
                    Else
                        updateStr += dt.Rows(i)("Field") + "='""+cls_db.toChinese(f_" + dt.Rows(i)("Field") + ")+""',"
                    End If
                Else
                    updateStr += dt.Rows(i)("Field") + "='""+f_" + dt.Rows(i)("Field") + ".replace(""'"", ""''"")+""',"
                End If
            End If
        Next

        temp = New String(1) {}
        temp = all.FindKey(dt)
        ' The cut removes the comma after the last SET item. With no edit rows, it removes the
        ' space after "set" instead.
        updateStr = updateStr.Substring(0, updateStr.Length - 1)
        ' Both branches emit the same text, so the key value is always quoted with its single
        ' quotes doubled.
        If temp(1) = "1" Then
            str = str + updateStr + " where " + temp(0) + "='""+" + temp(0) + ".replace(""'"", ""''"")+""'"";" + vbCrLf
        Else
            str = str + updateStr + " where " + temp(0) + "='""+" + temp(0) + ".replace(""'"", ""''"")+""'"";" + vbCrLf
        End If


        Return str
    End Function

    ''' <summary>
    ''' Emits a standalone JSP scriptlet. It declares action, sql, err, rs and one String per row,
    ''' reads action (defaulting null to "") and every field from the request, then runs the INSERT
    ''' on "add" or the UPDATE on "mod". On "edit" it loads the record and switches action to "mod".
    ''' </summary>
    Public Function createAddEditCode() As String
        Dim i As Integer
        Dim temp() As String
        Dim str As String = ""
        str = str & "<%" & vbCrLf
        str = str & "String action="""";" & vbCrLf
        str = str & "String sql="""";" & vbCrLf
        str = str & "String err="""";" & vbCrLf
        str = str & "ResultSet rs=null;" & vbCrLf & vbCrLf

        For i = 0 To dt.Rows.Count - 1
            str += "String " + dt.Rows(i)("Field") + "="""";" + vbCrLf
        Next
        str = str & vbCrLf

        str = str + "action=request.getParameter(""action"");" & vbCrLf
        str = str + "if(action==null){" & vbCrLf
        str = str + "action="""";" & vbCrLf
        str = str + "};" & vbCrLf & vbCrLf


        For i = 0 To dt.Rows.Count - 1
            ' request.getParameter returns null for a missing parameter, and unlike action these
            ' field values are not defaulted.
            str += dt.Rows(i)("Field") + "=request.getParameter(""" + dt.Rows(i)("Field") + """);" + vbCrLf
        Next
        str = str & vbCrLf


        str = str & "if(action.equals(""add"")){" & vbCrLf
        ' createInsert assigns sql, so the executeUpdate line that follows runs that statement.
        str = str & "   " + createInsert() + vbCrLf
        str = str & "   db.executeUpdate(sql);" & vbCrLf
        str = str & "   err=""<font color=#ff0000>添加成功!</font>"";" & vbCrLf
        str = str & "}"
        str = str & vbCrLf


        str = str & vbCrLf
        str = str & "if(action.equals(""mod"")){" & vbCrLf
        str = str & "   " + createUpdate() + vbCrLf
        str = str & "   db.executeUpdate(sql);" & vbCrLf
        str = str & "   err=""<font color=#ff0000>修改成功!</font>"";" & vbCrLf
        str = str & "}" & vbCrLf
        str = str & vbCrLf


        temp = New String(1) {}
        temp = all.FindKey(dt)
        str = str & vbCrLf

        str = str & "if(action.equals(""edit"")){" & vbCrLf

        ' Both branches produce the same quoted key comparison, so the edit lookup treats the key
        ' as a string.
        If temp(1) = "1" Then
            str = str & "   sql=""select * from SCOTT." + dt.TableName + " where " + temp(0) + "='""+" + temp(0) + ".replace(""'"", ""''"")+""'"";" & vbCrLf
        Else
            str = str & "   sql=""select * from SCOTT." + dt.TableName + " where " + temp(0) + "='""+" + temp(0) + ".replace(""'"", ""''"")+""'"";" & vbCrLf
        End If

        str = str & "   rs=db.executeQuery(sql);" & vbCrLf
        str = str & "   if(rs.next()){" & vbCrLf
        ' The field assignments from getValueFromTable read rs, which the generated code has just
        ' moved to the found row.
        str = str & getValueFromTable()
        str = str & "   action=""mod"";" & vbCrLf
        str = str & "   }" & vbCrLf
        ' This else belongs to the edit test, so every action other than edit, including add and
        ' mod handled above, resets the fields through varInit and sets action to "add".
        str = str & "}else{" & vbCrLf
        str = str & varInit()
        str = str & "   action=""add"";" & vbCrLf
        str = str & "}" & vbCrLf
        str = str & vbCrLf
        str = str & "%>" & vbCrLf

        Return str

    End Function

    '代码着色
    Public Sub colorCode(ByVal code As RichTextBox)
        power.SeekColorIt("<%", "%>", Color.Red, code)
        power.SeekColorIt("<script language=javascript>", "</script>", Color.DarkRed, code)

        ' These markers omit the leading "//" so they also match inside the "//--" comment lines
        ' that createDefineVar, varInit and getValueFromTable emit.
        power.SeekColorIt("--下面是定义变量start--", "--下面是定义变量end--", Color.Red, code)
        power.SeekColorIt("--下面是变量初始化start--", "--下面是变量初始化end--", Color.Blue, code)
        power.SeekColorIt("--下面是从表中获取值的语句start--", "--下面是从表中获取值的语句end--", Color.OrangeRed, code)

        ' The request markers match the indented comment lines emitted by createRequst.
        power.SeekColorIt("--下面是requst语句start--", "--下面是requst语句end--", Color.Olive, code)
        power.SeekColorIt("//--下面是insert语句start--", "//--下面是insert语句end--", Color.MediumBlue, code)
        power.SeekColorIt("//--下面是update语句start--", "//--下面是update语句end--", Color.MediumSeaGreen, code)

    End Sub
End Class
