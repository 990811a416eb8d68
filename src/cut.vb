' Holds shared output and CSS settings, plus helpers that walk a layer tree kept in a DataTable.
' In that table each row points to its parent through upid, lists its ancestors in rootid and
' records its depth in level. Most helpers filter the table with power.GetDataTableFromDataTable
' and call themselves on the parent until they reach a row that holds the wanted value.
' get_up_data_top_num and get_up_width_and_height share the module-level repeat_level counter as a
' depth guard; nothing here resets it, so the count carries over between calls.
' create_is_data_list_code builds DataList markup for .aspx and .ascx output and appends the
' matching binding code to code_cs.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Web

Partial Public Module cut

    Public out_format As String = "jpg" '输出文件的格 
    Public out_file_encode As String = "" '输出文件编码 
    Public background_image As String = "" '背景图片 
    Public background_repeat As String = "" '背景图片重复方式 
    Public background_position As String = "" '背景图片位置 
    Public txt_fontcolor As String = "#000000" '文字颜色 
    Public txt_bgcolor As String = "#ffffff" '背景颜色 
    Public css_file As String = ""
    Public css_files As String = ""
    Public css_body As String = "#ffffff"
    Public css_body_create As String
    Public css_name_model As String = "id"
    Public css_link_create As Boolean = False
    Public css_link_normal As String
    Public css_link_visited As String
    Public css_link_hover As String
    Public css_link_active As String
    Public css_text_decoration As String
    Public css_links As String

    ''' <summary>
    ''' Returns the name of the nearest row, starting with a itself, whose data_table is filled in.
    ''' It returns that row's name, not its table. For example, if C has no data_table and its
    ''' parent B has one, the result is B's name. It returns "" when a parent id is not found in dt.
    ''' </summary>
    Function get_data_source_name(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim dr As DataTable
        '返回上级结点数据源
        If a("data_table").ToString = "" Then
            dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
            If dr.Rows.Count > 0 Then
                Return get_data_source_name(dt, dr.Rows(0))
            Else
                Return ""
            End If
        Else
            Return a("name")
        End If
    End Function
    ''' <summary>
    ''' Starts at a's parent and climbs until it reaches a row whose type is "4", then returns that
    ''' row's id. The starting row is never tested. It returns "" when the chain ends without a
    ''' match.
    ''' </summary>
    Function get_up_form_id(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim dr As DataTable
        '返回上级结点数据源的结点ID
        dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            If dr.Rows(0)("type").ToString = "4" Then
                Return dr.Rows(0)("id")
            Else
                Return get_up_form_id(dt, dr.Rows(0))
            End If
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Like get_data_source_name, but it skips a's own data_table. If the parent has a data_table,
    ''' the parent's name is returned; otherwise the walk continues upward from the parent through
    ''' get_data_source_name.
    ''' </summary>
    Function get_up_data_source_name(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim dr As DataTable
        '返回上级结点数据源
        dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            If dr.Rows(0)("data_table").ToString = "" Then
                Return get_data_source_name(dt, dr.Rows(0))
            Else
                Return dr.Rows(0)("name")
            End If
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns the first non-empty, non-"0" data_top_num found among a's ancestors, or "0" when
    ''' none is found.
    ''' </summary>
    Function get_up_data_top_num(ByVal dt As DataTable, ByVal a As DataRow) As String
        '返回上级数据源的取值数值
        Dim dr As DataTable

        ' The guard trips once repeat_level passes 30, which stops a cyclic upid chain. It logs to
        ' _err, shows a dialog and returns "0".
        If repeat_level > 30 Then
            _err = _err & "Error has been found nearby when layer """ & a("id") & """ acquired superior data source, please check it! " & NL
            MessageBox.Show("Error has been found nearby when layer """ & a("id") & """ acquired superior data source, please check it! ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "0"
        End If

        ' The counter is only ever raised here, so repeat_level counts every step since the caller
        ' last set it.
        repeat_level = repeat_level + 1

        dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            If dr.Rows(0)("data_top_num").ToString <> "" And dr.Rows(0)("data_top_num").ToString <> "0" Then
                Return dr.Rows(0)("data_top_num")
            Else
                ' When a's parent is id 0 and has no usable value, the walk stops here instead of
                ' looking further up.
                If a("upid") = "0" Then
                    Return "0"
                Else
                    Return get_up_data_top_num(dt, dr.Rows(0))
                End If
            End If
        Else
            Return "0"
        End If
    End Function
    ''' <summary>
    ''' Returns "flag|width|height" for the nearest ancestor that has a border. Width and height are
    ''' inner sizes, with the border taken off both sides. For example, w=300, h=200 and
    ''' border_width=5 give "1|290|190". The result is "0|0|0" when no such ancestor exists or when
    ''' the depth guard trips.
    ''' </summary>
    Function get_up_width_and_height(ByVal dt As DataTable, ByVal a As DataRow) As String
        '返回上级的宽和高
        Dim dr As DataTable

        If repeat_level > 30 Then
            _err = _err & "Error has been found nearby when layer """ & a("id") & """ acquired superior data source, please check it! " & NL
            MessageBox.Show("Error has been found nearby when layer """ & a("id") & """ acquired superior data source, please check it! ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "0|0|0"
        End If

        repeat_level = repeat_level + 1

        dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            ' A row counts as bordered when border_width is non-empty and compares greater than
            ' "0".
            If dr.Rows(0)("border_width").ToString <> "" And dr.Rows(0)("border_width").ToString > "0" Then
                Return "1|" & dr.Rows(0)("w") - dr.Rows(0)("border_width") * 2 & "|" & dr.Rows(0)("h") - dr.Rows(0)("border_width") * 2
            Else
                Return get_up_width_and_height(dt, dr.Rows(0))
            End If
        Else
            Return "0|0|0"
        End If
    End Function
    ''' <summary>
    ''' Returns the nearest data_table value, starting with a's own row and then moving to its
    ''' ancestors. It returns "" when the chain runs out.
    ''' </summary>
    Function get_up_data_table(ByVal dt As DataTable, ByVal a As DataRow) As String
        '返回上级数据源
        Dim dr As DataTable
        If a("data_table").ToString = "" Then
            dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
            If dr.Rows.Count > 0 Then
                Return get_up_data_table(dt, dr.Rows(0))
            Else
                Return ""
            End If
        Else
            Return a("data_table")
        End If
    End Function
    Function check_buttom_is_have_data_top_num(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        '检查子层中是否有符合条件的有值的
        Dim dr As DataTable
        ' rootid holds ancestor ids wrapped in commas, so the pattern ",id," matches descendants
        ' only, and level> excludes the row itself. Those descendants must have a positive
        ' data_top_num and no data_table of their own.
        dr = power.GetDataTableFromDataTable(dt, "data_top_num>0 and data_table='' and rootid like '%," & a("id") & ",%' and level>" & a("level"), "")
        If dr.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Function check_buttom_is_have_swf_switch(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        '检查子层中是否有符合条件的有swf切换的
        Dim dr As DataTable
        ' Unlike the check above, level>= also admits rows at a's own level whose rootid contains
        ' a's id.
        dr = power.GetDataTableFromDataTable(dt, "is_swf_switch='1' and rootid like '%," & a("id") & ",%' and level>=" & a("level"), "")
        If dr.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns True when a's parent has more than one child. It also returns True when the parent
    ''' row cannot be found.
    ''' </summary>
    Function check_up_have_more_cut(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        '返回上级层是否有多个子层的
        Dim dr As DataTable
        Dim dr1 As DataTable
        dr = power.GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            dr1 = power.GetDataTableFromDataTable(dt, "upid=" & dr.Rows(0)("id"), "")
            If dr1.Rows.Count > 1 Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function
    Function check_up_is_scroll(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        '返回上级层是否滚动条的
        Dim dr As DataTable
        ' True only if the parent row exists and has is_scroll='1'.
        dr = power.GetDataTableFromDataTable(dt, "is_scroll='1' and id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Function get_up_scroll_style(ByVal dt As DataTable, ByVal a As DataRow) As String
        '返回上级层是否滚动条的滚动方向
        Dim dr As DataTable
        dr = power.GetDataTableFromDataTable(dt, "is_scroll='1' and id=" & a("upid"), "")
        If dr.Rows.Count > 0 Then
            Return dr.Rows(0)("is_scroll_style")
        Else
            ' When the parent is not scrolling, the result is the text "False", not an empty
            ' string.
            Return CStr(False)
        End If

    End Function
    ''' <summary>
    ''' Returns DataList markup for the page. As a side effect it appends the matching data-binding
    ''' statements to the shared code_cs. The branch is chosen by file_ext in the first row of
    ''' dt_system_set.
    ''' </summary>
    Function create_is_data_list_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        create_is_data_list_code = ""
        Dim data_order_field1, data_tj1 As String

        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".asp", ".asp(Include)"

            Case ".aspx"
                '取数据List的代码,aspx
                create_is_data_list_code = create_is_data_list_code & NL
                ' The control ID has the form data_list_<div_name>_<name>. The code_cs lines below
                ' refer to the same ID, so the two must stay in step.
                create_is_data_list_code = create_is_data_list_code & _space_level & "<asp:DataList ID=""data_list_" & div_name & "_" & a("name") & """ runat=""server"" RepeatColumns=""" & a("is_data_list_column_num") & """ Width=""" & a("w") & """>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "<ItemTemplate>" & NL
                ' Each item links to banner_view.aspx with its id. The link text is the category
                ' subject looked up by cataid and cut to 40 characters through cls_db.
                create_is_data_list_code = create_is_data_list_code & _space_level & "<img src='" & all_path_is_absolute & "images/dot.gif' align='absmiddle'><a href='banner_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""cataid"") %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & "banner_cata" & """, ""id"", ""subject"", DataBinder.Eval(Container.DataItem,""cataid""),"""" ),40) %></a>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "</ItemTemplate>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "</asp:DataList>" & NL
                data_tj1 = ""
                ' The extra filter follows the "where 1=1" in the generated query, so it can
                ' always begin with " and ".
                If a("data_tj").ToString <> "" Then data_tj1 = " and " & a("data_tj").ToString
                data_order_field1 = ""
                ' A direction is added only when an order field is set. "Reverse Order" maps to
                ' desc and "Normal Order" to asc; any other value leaves the database default.
                If a("data_order_field").ToString <> "" Then
                    data_order_field1 = " order by " & a("data_order_field")
                    If a("data_order_by").ToString <> "" Then
                        If a("data_order_by").ToString = "Reverse Order" Then
                            data_order_field1 = data_order_field1 & " desc"
                        End If
                        If a("data_order_by").ToString = "Normal Order" Then
                            data_order_field1 = data_order_field1 & " asc"
                        End If
                    End If
                End If

                '给默认数据
                code_cs = code_cs & _space_level & NL
                ' For example, data_top_num=10, data_table=news, data_tj=flag=1,
                ' data_order_field=addtime and "Reverse Order" give the query "select top 10 *
                ' from news where 1=1  and flag=1 order by addtime desc".
                code_cs = code_cs & _space_level & "data_list_" & div_name & "_" & a("name") & ".DataSource = cls_db.GetDataTable(""select top " & a("data_top_num") & " * from " & a("data_table") & " where 1=1 " & data_tj1 & data_order_field1 & """);" & NL
                code_cs = code_cs & _space_level & "" & NL
                code_cs = code_cs & _space_level & "data_list_" & div_name & "_" & a("name") & ".DataBind();" & NL
                code_cs = code_cs & _space_level & "" & NL

            ' Produces the same markup and binding code as the .aspx branch.
            Case ".ascx"
                '取数据List的代码,ascx
                create_is_data_list_code = create_is_data_list_code & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "<asp:DataList ID=""data_list_" & div_name & "_" & a("name") & """ runat=""server"" RepeatColumns=""" & a("is_data_list_column_num") & """ Width=""" & a("w") & """>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "<ItemTemplate>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "<img src='" & all_path_is_absolute & "images/dot.gif' align='absmiddle'><a href='banner_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""cataid"") %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & "banner_cata" & """, ""id"", ""subject"", DataBinder.Eval(Container.DataItem,""cataid""),"""" ),40) %></a>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "</ItemTemplate>" & NL
                create_is_data_list_code = create_is_data_list_code & _space_level & "</asp:DataList>" & NL
                data_tj1 = ""
                If a("data_tj").ToString <> "" Then data_tj1 = " and " & a("data_tj").ToString
                data_order_field1 = ""
                If a("data_order_field").ToString <> "" Then
                    data_order_field1 = " order by " & a("data_order_field")
                    If a("data_order_by").ToString <> "" Then
                        If a("data_order_by").ToString = "Reverse Order" Then
                            data_order_field1 = data_order_field1 & " desc"
                        End If
                        If a("data_order_by").ToString = "Normal Order" Then
                            data_order_field1 = data_order_field1 & " asc"
                        End If
                    End If
                End If

                '给默认数据
                code_cs = code_cs & _space_level & NL
                code_cs = code_cs & _space_level & "data_list_" & div_name & "_" & a("name") & ".DataSource = cls_db.GetDataTable(""select top " & a("data_top_num") & " * from " & a("data_table") & " where 1=1 " & data_tj1 & data_order_field1 & """);" & NL
                code_cs = code_cs & _space_level & "" & NL

                code_cs = code_cs & _space_level & "data_list_" & div_name & "_" & a("name") & ".DataBind();" & NL
                code_cs = code_cs & _space_level & "" & NL

            ' The asp, php and jsp targets add nothing: the function returns "" and leaves code_cs
            ' unchanged.
            Case ".php", ".php(Include)"

            Case ".jsp", ".jsp(Include)"

        End Select
    End Function

End Module
