' Builds an ASP.NET form page from the rows of the shared table dt. Each row flagged FormShow
' becomes a caption, an HTML control chosen by its EditType and an optional grey tip. A second
' pass over the same rows builds JavaScript that writes the current field values into the element
' with id "events". Both strings and dt's table name are then put into a template file read from
' the application's startup folder. Rows without FormShow add nothing to either output.
Imports System.Text
Partial Public Class clsCsharp

    Public Function createForm_html_control() As String
        '生成表单中的控件
        Dim tmpControl As String = ""
        Dim form1_addControl As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The reset is per row, so optionbox, checkbox or an unknown EditType emits only the
            ' caption and colon, not the previous row's control.
            form1_addControl = ""
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString
                    Case "textbox"
                        If dt.Rows(i).Item("multi") = True Then
                            form1_addControl = "<textarea id=""" & dt.Rows(i).Item("Field") & """ cols=""50"" rows=""2"" runat=""server"" ></textarea>"
                        Else
                            form1_addControl = "<input id=""" & dt.Rows(i).Item("Field") & """ type=""text"" runat=""server"" onchange=""change_events()"" />"
                        End If
                    Case "combox"

                        ' An empty comboxTable means the options come from the inline comboxValue
                        ' text. Otherwise the select is written with no options at all.
                        If dt.Rows(i).Item("comboxTable") = "" Then
                            form1_addControl = "<select id=""" & dt.Rows(i).Item("Field") & """ runat=""server"" onchange=""change_events()"">"
                            Dim trim1 As String = Trim(dt.Rows(i).Item("comboxValue"))
                            ' Splitting on CR alone leaves the LF at the start of each later
                            ' piece, and that LF is removed from the value below. Example: "1|A"
                            ' CR LF "2|B" gives "1|A" and LF "2|B", so the second option has value
                            ' "2" and text "B".
                            Dim ss() As String = trim1.Split(Chr(13))
                            Dim sStr As String
                            Dim xuhao As String

                            For j As Integer = 0 To ss.Length - 1

                                ' A piece needs at least one character before the bar. A piece
                                ' that starts with "|" or has no bar shows a warning and is
                                ' skipped. An empty comboxValue yields one empty piece, so it also
                                ' triggers the warning.
                                If ss(j).IndexOf("|") > 0 Then
                                    ss(j) = ss(j).Replace(Chr(13) & Chr(10), "")
                                    Dim snew() As String = ss(j).Split("|"c)
                                    sStr = snew(1)
                                    xuhao = snew(0).Replace(Chr(10), "")   '将回车换行符删除掉
                                    form1_addControl &= "<option Value=""" & xuhao & """>" & sStr & "</option>" & vbCrLf
                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If

                            Next

                            form1_addControl &= "</select>"

                        Else
                            form1_addControl = "<select id=""" & dt.Rows(i).Item("Field") & """ runat=""server"" onchange=""change_events()""></select>"
                        End If
                    Case "listbox"
                        If dt.Rows(i).Item("listTable") = "" Then
                            form1_addControl = "<select id=""" & dt.Rows(i).Item("Field") & """ multiple=""true"" runat=""server"" onchange=""change_events()"">"
                            ' The listbox options are parsed from comboxValue, the same column the
                            ' combox case uses, and the parsing is identical.
                            Dim trim1 As String = Trim(dt.Rows(i).Item("comboxValue"))
                            Dim ss() As String = trim1.Split(Chr(13))
                            Dim sStr As String
                            Dim xuhao As String
                            For j As Integer = 0 To ss.Length - 1

                                If ss(j).IndexOf("|") > 0 Then
                                    ss(j) = ss(j).Replace(Chr(13) & Chr(10), "")
                                    Dim snew() As String = ss(j).Split("|"c)
                                    sStr = snew(1)
                                    xuhao = snew(0).Replace(Chr(10), "")   '将回车换行符删除掉
                                    form1_addControl &= "<option Value=""" & xuhao & """>" & sStr & "</option>" & vbCrLf
                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If

                            Next

                            form1_addControl &= "</select>"

                        Else
                            form1_addControl = "<select id=""" & dt.Rows(i).Item("Field") & """ multiple=""true""  runat=""server"" onchange=""change_events()""></select>"
                        End If

                    Case "optionbox"
                    Case "checkbox"
                End Select
                tmpControl += "" & dt.Rows(i).Item("caption") & ":" & form1_addControl
                If dt.Rows(i).Item("tip") <> "" Then
                    tmpControl += "&nbsp;<font color='#666666'>" & dt.Rows(i).Item("tip") & "</font>"
                End If
                If dt.Rows(i).Item("jsnull") = True Then
                End If
                tmpControl += vbCrLf
            End If
        Next
        ' The script first clears "events" and then appends each shown field wrapped in a red font
        ' tag. A textbox contributes its value, while a combox contributes the text of its
        ' selected option rather than its value. Listbox, optionbox and checkbox contribute
        ' nothing.
        Dim js1 As String = "document.getElementById(""events"").value ="""";" & vbCrLf
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString
                    Case "textbox"
                        js1 += "document.getElementById(""events"").value +=""<font color=red>""+document.getElementById(""" & dt.Rows(i).Item("Field") & """).value+""</font>"";" & vbCrLf
                    Case "combox"
                        js1 += "document.getElementById(""events"").value +=""<font color=red>""+document.getElementById(""" & dt.Rows(i).Item("Field") & """).options[document.getElementById(""" & dt.Rows(i).Item("Field") & """).selectedIndex].text+""</font>"";" & vbCrLf
                    Case "listbox"
                        js1 += ""
                    Case "optionbox"
                        js1 += ""
                    Case "checkbox"
                        js1 += ""

                End Select
            End If
        Next
        Dim files As String
        files = "listAdd_html.aspx"
        ' The template is read with Encoding.Default, the system's ANSI code page. The
        ' StreamReader constructor throws if the file is missing under the "C#-asp.net" folder.
        Dim sr As New System.IO.StreamReader(Application.StartupPath & "\C#-asp.net\" & files, Encoding.Default)
        Dim formStr As String = sr.ReadToEnd
        sr.Close()
        ' String.Replace substitutes every occurrence of each placeholder, so the template may use
        ' any of them more than once.
        formStr = formStr.Replace("{tablename}", dt.TableName)
        formStr = formStr.Replace("{js}", js1)
        formStr = formStr.Replace("{form}", tmpControl)
        Return formStr

    End Function
End Class
