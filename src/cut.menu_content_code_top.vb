' Builds the opening HTML for one menu entry from a data row: a positioned div whose inline style
' comes from the row's height, float, level, direct and display values, then an opening table, row
' and cell. The div's mouse handlers show and hide the element whose id is div_name, an
' underscore, the row's name and "_menu". The shared js_file string receives the gl_function.js
' include at most once across calls. The returned markup leaves the div, table, row and cell open.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging


Imports welvidor.power

Imports MultiColumnComboBoxEx
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting

Imports System.Web.HttpUtility

Imports Microsoft.VisualBasic.PowerPacks
Imports Oracle.DataAccess.Client
Imports System.Runtime.Serialization.Formatters.Binary


Imports System.Drawing.Text
Imports ImageQuantization
Imports ImageQuantization.ImageTransform
Imports ImageQuantization.ColorReduction

Imports System.Security.Cryptography


Imports System.Reflection

Imports msmq

Partial Public Module cut


  

    Function create_is_menu_content_code_top(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String

        Dim re_Str As String

        re_Str = NL

        Dim this_style As String = "height:" & a("h") & "px;" + "position:relative;"
        ' An explicit float takes the place of the level rules' float:left; values other than left
        ' or right add no float. The display rules below apply either way.
        If a("float") <> "" Then
            Select Case a("float")
                Case "left"
                    this_style &= "float:left;"
                Case "right"
                    this_style &= "float:right;"
            End Select
        End If
        ' VB And/Or do not short-circuit, so the helper is called with dt and upid for every row.
        ' Example: h=30, no float, level 2, direct "1", display "1" gives
        ' height:30px;position:relative;float:left;display:inline;.
        If (a("level") > 1 And (a("direct").ToString = "1" Or top_div_data_top_num_not_is_zero(dt, a("upid")))) Then '''水平
            If a("float").ToString = "" Then
                this_style &= "float:left;"
            End If
            If a("display") = "1" Then
                this_style &= "display:inline;"
            Else
                this_style &= "display:none;"
            End If
        ElseIf (a("level") > 1) Then
            If a("display") = "1" Then
                this_style &= "display:inline-block;"
            Else
                this_style &= "display:none;"
            End If
        Else

            ' Level 1 rows get a display rule only when hidden.
            If a("display") = "1" Then

            Else
                this_style &= "display:none;"
            End If
        End If


        ' Checking the existing text keeps repeated calls from adding a second script tag.
        If js_file.IndexOf("gl_function.js") = -1 Then
            js_file &= "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
        End If


        re_Str &= _space_level & "<div  onmouseover=""$$('" & div_name & "_" & a("name") & "_menu').style.display='';"" onmouseout=""$$('" & div_name & "_" & a("name") & "_menu').style.display='none';"" style='" & this_style & "'>" & NL
        ' The table width comes straight from the row's w column, written without a unit.
        re_Str &= _space_level & "<table width=" & a("w") & " border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL

        re_Str &= _space_level & "<tr>" & NL
        re_Str &= _space_level & "<td>" & NL

        Return re_Str

    End Function

End Module
