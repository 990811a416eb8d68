' Turns the field-definition rows in dt into C# source text for a generated page. createRequest
' emits statements that copy each shown control's value into an f_<Field> variable.
' createSetControlValue emits statements that load a record's columns back into the controls.
' createInitCombox emits calls that fill drop-down and checkbox-list controls from lookup tables.
' Each method walks dt in row order, skips rows whose FormShow is not true, picks a template by
' the row's EditType, and returns the joined text with vbCrLf line ends. The methods share only
' dt, which must be filled before any of them is called.
Partial Public Class clsCsharp

    ''' <summary>
    '''     生成request语句s
    ''' </summary>
    ''' <returns></returns>
    Public Function createRequest() As String
        Dim str As String
        str = ""
        ' The start marker and the end marker at the close bracket the generated block, so the
        ' block is recognisable even when no row is shown.
        str = str & "//--下面是requst语句start--" & vbCrLf
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("FormShow") = True Then
                Dim edittype As String
                edittype = dt.Rows(i).Item("EditType").ToString
                ' EditType values are matched as exact, case-sensitive strings, so a value such as
                ' "TextBox" misses every branch and falls to the default template at the end.
                If edittype = "MaskedBox" Then
                    str += "        f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".Text.Trim();" & vbCrLf
                ElseIf edittype = "combox" Then
                    ' A combox with a non-empty comboxValue is read through its Text and
                    ' filterHtml. Otherwise the generated code reads SelectedValue only when it is
                    ' not null, so f_<Field> keeps its prior value when nothing is selected.
                    If Trim(dt.Rows(i).Item("comboxValue")) <> "" Then
                        str += "        f_" + dt.Rows(i).Item("Field") + "=cls_db.filterHtml(" + dt.Rows(i).Item("Field") + ".Text);" & vbCrLf
                    Else
                        str += "        if(" + dt.Rows(i).Item("Field") + ".SelectedValue!=null)" & vbCrLf
                        str += "        {" + vbCrLf
                        str += "             f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".SelectedValue;" & vbCrLf
                        str += "        }" + vbCrLf
                    End If
                ElseIf edittype = "numericupdown" Then
                    str += "        f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".Value;" & vbCrLf
                ElseIf edittype = "datetimepicker" Then
                    str += "        f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".Value;" & vbCrLf
                ElseIf edittype = "textbox" Then
                    ' A textbox flagged html is read through .Value while other textboxes use
                    ' .Text; both go through filterHtml.
                    If dt.Rows(i).Item("html") = True Then
                        str += "        f_" + dt.Rows(i).Item("Field") + "=cls_db.filterHtml(" + dt.Rows(i).Item("Field") + ".Value.Trim());" & vbCrLf
                    Else
                        str += "        f_" + dt.Rows(i).Item("Field") + "=cls_db.filterHtml(" + dt.Rows(i).Item("Field") + ".Text.Trim());" & vbCrLf
                    End If
                ElseIf edittype = "checkbox" Then
                    ' The generated loop appends each selected item's Value followed by a comma.
                    ' For example, with items A, B and C where A and C are selected, f_<Field>
                    ' ends as "A,C," with a trailing comma.
                    str += "        for (i = 0; i < " + dt.Rows(i).Item("Field") + ".Items.Count; i++)" & vbCrLf
                    '生成c#不能自动分行
                    str += "                {" + vbCrLf
                    str += "                    if (" + dt.Rows(i).Item("Field") + ".Items[i].Selected==true)" & vbCrLf
                    '生成c#不能自动分行
                    str += "                    {" + vbCrLf
                    str += "                        f_" + dt.Rows(i).Item("Field") + " += " + dt.Rows(i).Item("Field") + ".Items[i].Value +"","";" & vbCrLf
                    '生成c#不能自动分行
                    str += "                    }" + vbCrLf
                    str += "                }" + vbCrLf
                Else

                    ' Any EditType not matched above, including an empty one, gets the plain
                    ' trimmed-Text template.
                    str += "        f_" + dt.Rows(i).Item("Field") + "=cls_db.filterHtml(" + dt.Rows(i).Item("Field") + ".Text.Trim());" & vbCrLf
                End If
            End If
        Next
        ' The two vbCrLf leave a blank line after the block when it is pasted next to other
        ' generated text.
        str += "//--下面是requst语句end--" + vbCrLf + vbCrLf
        Return str
    End Function

    ''' <summary>
    '''     生成编辑时的赋值语句
    ''' </summary>
    ''' <returns></returns>
    Public Function createSetControlValue() As String
        Dim str As String
        str = ""

        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' Only textbox, combox and checkbox rows emit assignments here; numericupdown,
            ' datetimepicker and MaskedBox rows produce no text. The generated code reads from the
            ' first row of a dt variable in the C# page, not from this class's dt.
            If dt.Rows(i).Item("FormShow") = True Then
                Dim edittype As String
                edittype = dt.Rows(i).Item("EditType").ToString
                If edittype = "textbox" Then
                    ' html is tested before upload, so a row with both flags set gets the html
                    ' template.
                    If dt.Rows(i).Item("html") = True Then
                        str += "        if (dt.Rows[0][""" + dt.Rows(i).Item("Field") + """]!=null)" + vbCrLf
                        str += "        {" + vbCrLf
                        str += "            " + dt.Rows(i).Item("Field") + ".Value = dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString();" + vbCrLf
                        str += "        }" + vbCrLf
                    ElseIf dt.Rows(i).Item("upload") = True Then
                        ' Upload fields also require a non-empty value, so the preview image is
                        ' shown only when a file name is stored; it is loaded from ../uppic/.
                        str += "        if (dt.Rows[0][""" + dt.Rows(i).Item("Field") + """]!=null && dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString()!="""")" + vbCrLf
                        str += "        {" + vbCrLf
                        str += "            " + dt.Rows(i).Item("Field") + ".Text = dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString();" + vbCrLf
                        str += "            Image_" + dt.Rows(i).Item("Field") + ".ImageUrl = ""../uppic/"" + dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString();" + vbCrLf
                        str += "            Image_" + dt.Rows(i).Item("Field") + ".Visible = true;" + vbCrLf
                        str += "        }" + vbCrLf
                    Else
                        str += "        if (dt.Rows[0][""" + dt.Rows(i).Item("Field") + """]!=null)" + vbCrLf
                        str += "        {" + vbCrLf
                        str += "            " + dt.Rows(i).Item("Field") + ".Text = dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString();" + vbCrLf
                        str += "        }" + vbCrLf
                    End If

                ElseIf edittype = "combox" Then
                    ' Selection of combox and checkbox-list items is left to the cls_db helpers in
                    ' the generated page.
                    str += "        cls_db.setCombox(" + dt.Rows(i).Item("Field") + ", dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString());" + vbCrLf
                ElseIf edittype = "checkbox" Then
                    str += "        cls_db.setCheckBoxList(" + dt.Rows(i).Item("Field") + ", dt.Rows[0][""" + dt.Rows(i).Item("Field") + """].ToString());" + vbCrLf
                End If
            End If
        Next
        Return str
    End Function

    ''' <summary>
    '''    生成combox初始化语句
    ''' </summary>
    ''' <returns></returns>
    Public Function createInitCombox() As String
        Dim str As String
        str = ""

        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' VB And evaluates every operand, so comboxTable is read for each shown row and not
            ' only for combox rows; the same holds for checkTable below. A row with an empty table
            ' name emits no init call.
            If dt.Rows(i).Item("FormShow") = True And dt.Rows(i).Item("EditType") = "combox" And dt.Rows(i).Item("comboxTable") <> "" Then
                ' The lookup column names are passed through as C# string literals, in the order
                ' table, title, relation, tj, orderby.
                str += "cls_db.initCombox(" + dt.Rows(i).Item("Field") + ", """ + dt.Rows(i).Item("comboxTable") + """,""" + dt.Rows(i).Item("comboxTableTitleField") + """,""" + dt.Rows(i).Item("comboxTableRelationField") + """,""" + dt.Rows(i).Item("comboxTabletjField") + """,""" + dt.Rows(i).Item("comboxTableOrderbyField") + """);" + vbCrLf
            End If
            If dt.Rows(i).Item("FormShow") = True And dt.Rows(i).Item("EditType") = "checkbox" And dt.Rows(i).Item("checkTable") <> "" Then
                str += "cls_db.initCheckBoxList(" + dt.Rows(i).Item("Field") + ", """ + dt.Rows(i).Item("checkTable") + """,""" + dt.Rows(i).Item("checkTableTitleField") + """,""" + dt.Rows(i).Item("checkTableRelationField") + """,""" + dt.Rows(i).Item("checkTabletjField") + """,""" + dt.Rows(i).Item("checkTableOrderbyField") + """);" + vbCrLf
            End If
        Next
        Return str
    End Function

End Class
