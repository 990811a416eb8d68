' Builds one text block of ASP.NET list markup (no paging) plus C# code-behind, driven by the
' field-description table dt that the partial class shares. It walks dt's rows several times, and
' each pass keeps only the rows whose dataListShow is True. Those passes emit four alternative
' layouts: a two-column DataList, a ul/li Repeater, a table Repeater, and a framed table Repeater
' with a "more" link. Every shown field becomes a link to the table's _view.aspx page keyed by id,
' and its display is chosen from EditType and Type. Last, a code-behind template is read from
' disk, its {tablename} placeholder is filled in, and it is appended after the markup.
Imports System.Text

Partial Public Class clsCsharp

    ''' <summary>
    ''' 生成列表页面list.aspx代码，方便修改它。不分页，带首页页码导航
    ''' </summary>
    Public Function createDataListNoPage() As String
        ' The template is read before any markup is built, so a missing
        ' StartupPath\C#-asp.net\listNoPage.aspx.cs stops the method with an exception and nothing
        ' is returned; Encoding.Default reads it in the system's ANSI code page.
        Dim sr2 As New System.IO.StreamReader(Application.StartupPath & "\C#-asp.net\listNoPage.aspx.cs", System.Text.Encoding.Default)
        Dim strValue2 As String = sr2.ReadToEnd
        sr2.Close()

        Dim code As String = ""
        ' The Chinese heading lines are written into the output itself, as separators that let the
        ' user find and copy each generated block.
        code = code & vbCrLf & "下面是生成ul+li的datalist控件-------------------------" & vbCrLf
        ' RepeatColumns="2" makes the DataList lay out two records per row.
        code = code & "<asp:DataList ID=""data_list_" & dt.TableName & """ runat=""server"" RepeatColumns=""2"" Width=""100%"">" & vbCrLf
        code = code & "<ItemTemplate>" & vbCrLf
        ' Each row of dt describes one field of the table, and only rows with dataListShow True
        ' produce a span; row order decides the order of fields inside an item.
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                Dim EditType As String = dt.Rows(index).Item("EditType").ToString
                ' A combox field is shown through a lookup: the generated code passes comboxTable,
                ' the relation field, the title field, the record's bound value and
                ' comboxTabletjField to cls_db.getComboxTitle. It then hands the result to
                ' cls_db.subStr with 40.
                If EditType = "combox" Then
                    code += "<span style='float:left;height:18px;'><img src='images/dot.gif' align='absmiddle'>" _
                & "<a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & dt.Rows(index).Item("comboxTable") & """, """ & dt.Rows(index).Item("comboxTableRelationField") & """, """ & dt.Rows(index).Item("comboxTableTitleField") & """, DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),""" & dt.Rows(index).Item("comboxTabletjField") & """ ),40) %></a></span>" & vbCrLf
                Else
                    ' Type is lower-cased before matching, so "DateTime" and "datetime" both take
                    ' the date branch.
                    Select Case dt.Rows(index).Item("Type").ToString.ToLower
                        Case "datetime"
                            ' Date fields are rendered through string.Format with {0:yyyy-MM-dd},
                            ' so only the date part shows; the title attribute still carries the
                            ' raw value.
                            code += "<span style='float:left;height:18px;'><img src='images/dot.gif' align='absmiddle'>" _
                            & "<a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# string.Format(""{0:yyyy-MM-dd}"", Eval(""" & dt.Rows(index).Item("field") & """)) %></a></span>" & vbCrLf
                        Case Else
                            ' Any other type passes the bound value straight to cls_db.subStr with
                            ' 40.
                            code += "<span style='float:left;height:18px;'><img src='images/dot.gif' align='absmiddle'>" _
                            & "<a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),40) %></a></span>" & vbCrLf
                    End Select
                End If
            End If
        Next
        code += "</ItemTemplate>" & vbCrLf
        code += "</asp:DataList>" & vbCrLf

        ' The generated inline server block binds the DataList directly; for a table named news it
        ' emits "select top 6 * from news order by id desc", showing the six highest ids.
        code += "<%" & vbCrLf
        code += "data_list_" & dt.TableName & ".DataSource = cls_db.GetDataTable(""select top 6 * from " & dt.TableName & " order by id desc"");" & vbCrLf
        code += "data_list_" & dt.TableName & ".DataBind();" & vbCrLf
        code += "%>" & vbCrLf

        '-------------------------------------------------------

        code += vbCrLf & "下面是生成ul+li的repeater控件-------------------------" & vbCrLf
        ' The ul opens in HeaderTemplate and closes in FooterTemplate, so the list wraps all items
        ' once instead of once per record.
        code += "<asp:Repeater ID=""rpt_" & dt.TableName & """ runat=""server"">" & vbCrLf
        code += "<HeaderTemplate>" & vbCrLf
        code += "<ul>" & vbCrLf
        code += "</HeaderTemplate>" & vbCrLf
        code += "<ItemTemplate>" & vbCrLf
        ' All shown fields of one record go inside a single li, one span per field.
        code += "<li>" & vbCrLf
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                Dim EditType As String = dt.Rows(index).Item("EditType").ToString
                If EditType = "combox" Then
                    code += "<span><a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & dt.Rows(index).Item("comboxTable") & """, """ & dt.Rows(index).Item("comboxTableRelationField") & """, """ & dt.Rows(index).Item("comboxTableTitleField") & """, DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),""" & dt.Rows(index).Item("comboxTabletjField") & """ ),40) %></a></span>" & vbCrLf
                Else
                    ' Same three-way choice as the DataList pass (combox lookup, date format,
                    ' plain value), but without the float style and dot image.
                    Select Case dt.Rows(index).Item("Type").ToString.ToLower
                        Case "datetime"
                            code += "<span><a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# string.Format(""{0:yyyy-MM-dd}"", Eval(""" & dt.Rows(index).Item("field") & """)) %></a></span>" & vbCrLf
                        Case Else
                            code += "<span><a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),40) %></a></span>" & vbCrLf
                    End Select
                End If
            End If
        Next
        code += "</li>" & vbCrLf
        code += "</ItemTemplate>" & vbCrLf
        code += "<FooterTemplate>" & vbCrLf
        code += "</ul>" & vbCrLf
        code += "</FooterTemplate>" & vbCrLf
        code += "</asp:Repeater>" & vbCrLf

        '-------------------------------------------------------

        code += vbCrLf & "下面是生成表格的repeater控件-------------------------" & vbCrLf
        ' The caption header row sits outside the Repeater, so it renders once. Its columns line
        ' up with the item cells only because both loops walk dt in the same order with the same
        ' dataListShow filter, so any change to one filter must be made to the other.
        code += "<table width='100%'>" & vbCrLf
        code += "<tr>" & vbCrLf
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                code += "<td align='left'>" & dt.Rows(index).Item("caption") & "</td>" & vbCrLf
            End If
        Next
        code += "</tr>" & vbCrLf
        ' This Repeater reuses the ID rpt_ plus the table name from the ul/li block, so only one
        ' of these blocks can be pasted into a given page.
        code += "<asp:Repeater ID=""rpt_" & dt.TableName & """ runat=""server"">" & vbCrLf
        code += "<HeaderTemplate>" & vbCrLf
        code += "</HeaderTemplate>" & vbCrLf
        code += "<ItemTemplate>" & vbCrLf
        code += "<tr>" & vbCrLf
        ' One td is emitted per shown field, matching the caption cells emitted above.
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                Dim EditType As String = dt.Rows(index).Item("EditType").ToString
                If EditType = "combox" Then
                    code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & dt.Rows(index).Item("comboxTable") & """, """ & dt.Rows(index).Item("comboxTableRelationField") & """, """ & dt.Rows(index).Item("comboxTableTitleField") & """, DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),""" & dt.Rows(index).Item("comboxTabletjField") & """ ),40) %></a> </td>" & vbCrLf
                Else
                    Select Case dt.Rows(index).Item("Type").ToString.ToLower
                        Case "datetime"
                            code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# string.Format(""{0:yyyy-MM-dd}"", Eval(""" & dt.Rows(index).Item("field") & """)) %></a> </td>" & vbCrLf
                        Case Else
                            code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),40) %></a> </td>" & vbCrLf
                    End Select
                End If
            End If
        Next
        code += "</tr>" & vbCrLf
        code += "</ItemTemplate>" & vbCrLf
        code += "<FooterTemplate>" & vbCrLf
        code += "</FooterTemplate>" & vbCrLf
        code += "</asp:Repeater>" & vbCrLf
        code += "</table>" & vbCrLf


        '------下面是生成列表数据指向详细页面----------


        code += vbCrLf & "下面是生成表格的repeater控件-------------------------" & vbCrLf
        ' In the fourth layout, an outer cell of fixed height 175 holds an inner table.
        code += "<table width='95%' border='0' cellspacing='0' cellpadding='0'>" & vbCrLf
        code += "<tr>" & vbCrLf
        code += "<td valign='top' height='175'>" & vbCrLf
        code += "	<table width='98%' border='0' cellspacing='1' cellpadding='2' align='center'>" & vbCrLf
        code += "		<tr>" & vbCrLf
        ' The 6% arrow cell starts the caption row, and the same cell is repeated at the start of
        ' every item row below, so header and data rows keep the same column count.
        code += "		<td width='6%'>" & vbCrLf
        code += "		<img src='images/arraw.gif' style='margin-right: 5px;' /></td>" & vbCrLf
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                code += "		<td align='left' align='left'>" & vbCrLf
                code &= "		" & dt.Rows(index).Item("caption") & vbCrLf
                code += "		</td>" & vbCrLf
            End If
        Next
        code += "		</tr>" & vbCrLf
        ' Attributes in this block use single quotes, unlike the double-quoted Repeater tags
        ' above; both are valid ASP.NET markup.
        code += "	<asp:Repeater ID='rpt_" & dt.TableName & "' runat='server'>" & vbCrLf
        code += "	<ItemTemplate>" & vbCrLf
        code += "		<tr>" & vbCrLf
        code += "		<td width='6%' align='left'><img src='images/arraw.gif' style='margin-right: 5px;' /></td>" & vbCrLf
        ' Same per-field branching as the other passes; each shown field yields one link cell
        ' after the arrow cell.
        For index As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(index).Item("dataListShow") = True Then
                Dim EditType As String = dt.Rows(index).Item("EditType").ToString
                If EditType = "combox" Then
                    code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(cls_db.getComboxTitle(""" & dt.Rows(index).Item("comboxTable") & """, """ & dt.Rows(index).Item("comboxTableRelationField") & """, """ & dt.Rows(index).Item("comboxTableTitleField") & """, DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),""" & dt.Rows(index).Item("comboxTabletjField") & """ ),40) %></a> </td>" & vbCrLf
                Else
                    Select Case dt.Rows(index).Item("Type").ToString.ToLower
                        Case "datetime"
                            code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# string.Format(""{0:yyyy-MM-dd}"", Eval(""" & dt.Rows(index).Item("field") & """)) %></a> </td>" & vbCrLf
                        Case Else
                            code += "<td align='left'> <a href='" & dt.TableName & "_view.aspx?id=<%#Eval(""id"") %>' target=""_blank"" title=""<%#Eval(""" & dt.Rows(index).Item("field") & """) %>""><%# cls_db.subStr(DataBinder.Eval(Container.DataItem,""" & dt.Rows(index).Item("field") & """),40) %></a> </td>" & vbCrLf
                    End Select
                End If
            End If
        Next
        code += "		</tr>" & vbCrLf
        code += "	</ItemTemplate>" & vbCrLf
        code += "	</asp:Repeater>" & vbCrLf
        code += "	</table>" & vbCrLf
        code += "</td>" & vbCrLf
        code += "</tr>" & vbCrLf
        code += "<tr>" & vbCrLf
        ' The "more" link points at the table name with an s appended, e.g. news becomes
        ' newss.aspx.
        code += "<td align='right'><a href='" & dt.TableName & "s.aspx'>更多>></a></td>" & vbCrLf
        code += "</tr>" & vbCrLf
        code += "</table>" & vbCrLf

        ' The code-behind follows the markup under its own heading line.
        code += vbCrLf & "下面是生成代码" & vbCrLf & vbCrLf
        ' Replace swaps every occurrence of {tablename} in the template. The returned text is the
        ' markup followed by the filled template and two line breaks.
        strValue2 = strValue2.Replace("{tablename}", dt.TableName)
        Return code & strValue2 & vbCrLf & vbCrLf
    End Function

End Class
