' Builds the markup string that stands in for a banner slot when a page is generated. The output
' depends on the file_ext value in the first row of dt_system_set and on the is_create_static
' flag. In static mode both functions return an empty string. Otherwise the public function emits
' a get_banner call in the target page language. The admin function emits management and add links
' only for .aspx and .ascx.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.data.sqlclient
Imports Oracle.DataAccess.Client
Imports System.Web

Partial Public Module cut

    '生成is_data="true"标签中的数据标签
    Function create_is_data_banner(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim temp_html As String = ""
        Dim temp_content As String = ""
        Dim _name As String = a("is_data_banner_name")
        ' In static mode every Case is empty, so temp_html stays "".
        If is_create_static = True Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                Case ".aspx", ".ascx"
                Case ".php", ".php(Include)"
                Case ".jsp", ".jsp(Include)"
            End Select
        Else
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                    ' For example, name "top" with w 300 and h 100 gives
                    ' <%=get_banner("top",300,100)%>. The w and h values are inserted without
                    ' quotes, as numbers.
                    temp_html = "<%=get_banner(""" & _name & """," & a("w") & "," & a("h") & ")%>"
                Case ".aspx", ".ascx"
                    temp_html = "<%=cls_db.get_banner(""" & _name & """," & a("w") & "," & a("h") & ")%>"
                Case ".php", ".php(Include)"
                    temp_html = "<?php echo(get_banner(""" & _name & """," & a("w") & "," & a("h") & "));?>"
                Case ".jsp", ".jsp(Include)"
                    temp_html = "<%=get_banner(""" & _name & """," & a("w") & "," & a("h") & ")%>"
            End Select
        End If
        ' Any file_ext not listed, and every static build, returns "".
        Return temp_html
    End Function


    Function create_is_data_banner_admin(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim temp_html As String = ""
        Dim temp_content As String = ""
        ' The banner name here is div_name joined to the row's name with "_", so "main" and "ad"
        ' give "main_ad".
        Dim _name As String = div_name & "_" & a("name")
        If is_create_static = True Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                Case ".aspx", ".ascx"
                Case ".php", ".php(Include)"
                Case ".jsp", ".jsp(Include)"
            End Select
        Else

            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                Case ".aspx", ".ascx"
                    ' The add link also carries w and h, so the size set on the slot reaches
                    ' banner_add.aspx.
                    temp_html = "<div style='background-color:#FFF;margin:4px;float:left;'><a href='../banners.aspx?banner_name=" & _name & "' target='_blank'>" & "管理</a>  |  <a href='../banner_add.aspx?banner_name=" & _name & "&w=" & a("w") & "&h=" & a("h") & "' target='_blank'>添加</a></div>"
                Case ".php", ".php(Include)"
                Case ".jsp", ".jsp(Include)"
            End Select
        End If
        Return temp_html
    End Function

    '############_____结束分割线_____########################
End Module
