' Builds the CSS selector for a li's grandparent div by walking up two levels in the module table
' dt: li to its parent row, which must be type 1, then to that row's parent, which must be type 0.
' When either step fails, it shows a warning box, appends the same text plus NL to _err, and
' returns an empty string.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Module cut
    '取li的上级上级div_css。一般用在二级导航
    Public Function get_li_up_css_name(ByVal li_row As DataRow) As String
        Dim msg, css_name As String
        css_name = ""
        ' If no row has the li's upid, the function returns an empty string with no message.
        Dim dr0 As DataTable = GetDataTableFromDataTable(dt, "id=" & li_row("upid"), "")
        msg = ""
        If dr0.Rows.Count > 0 Then
            If dr0.Rows(0).Item("type") = 1 Then    'ul
                Dim dr1 As DataTable = GetDataTableFromDataTable(dt, "id=" & dr0.Rows(0).Item("upid"), "")
                If dr1.Rows.Count > 0 Then
                    If dr1.Rows(0).Item("type") = 0 Then
                        ' A numeric name is prefixed, so a name of 3 gives div_name & "_3".
                        If IsNumeric(dr1.Rows(0).Item("name").ToString) Then
                            css_name = div_name & "_" & dr1.Rows(0).Item("name")
                        Else
                            css_name = dr1.Rows(0).Item("name")
                        End If
                        ' Only the exact text "ID" yields " #name"; any other value, including
                        ' empty, yields " .name".
                        If dr1.Rows(0).Item("css_name_style").ToString = "ID" Then
                            css_name = " #" & css_name
                        Else
                            css_name = " ." & css_name
                        End If
                        Return css_name
                    Else
                        msg = "li编号为" & li_row("id") & "的上级ul的上级:" & dr1.Rows(0).Item("id") & "只能是div，请检查！"
                        MessageBox.Show(msg, "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _err = _err & msg & NL
                        Return css_name
                    End If
                End If
                ' This is reached only when the ul's upid matches no row.
                msg = "li编号为" & li_row("id") & "的上级ul只能放在div内，或者上级div不存在，请检查！"
                MessageBox.Show(msg, "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _err = _err & msg & NL
                Return css_name
            Else
                msg = "li编号为" & li_row("id") & "不能单独存在，必须在ul的里面，请检查！"
                MessageBox.Show(msg, "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _err = _err & msg & NL
                Return css_name
            End If
        End If
        Return css_name
    End Function
End Module
