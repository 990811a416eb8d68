' Generates VB source text that declares one variable per row of the public dt table, so dt must
' be filled before createDefineVar is called.
Imports System.Web
Imports System.IO

Partial Public Class clsVbnet
    Public dt As DataTable
    Public databaseType As String
    Public path As String = ""
    Public template_admin_list As String
    Public template_list As String
    Public template_view As String
    Public template_add As String
    Public template_type As Boolean = True
    Public Function createDefineVar(ByVal flag As Boolean) As String
        Dim vararray As String = ""
        
        vararray &= "'--下面是定义变量start--" & vbCrLf
        
        ' Each row adds a line named "f_" plus its Field value, in row order; an empty table
        ' yields only the two marker lines.
        For i = 0 To dt.Rows.Count - 1
            If flag Then
             
                ' With flag on, Type "varchar" or "char" gives string; anything else, e.g. "int",
                ' gives integer.
                If dt.Rows(i)("Type") = "varchar" Or dt.Rows(i)("Type") = "char" Then
                    vararray += "dim f_" + dt.Rows(i)("Field") + " as string" & vbCrLf
                Else
                    '如果不是varchar 就是整型
                    vararray += "dim f_" + dt.Rows(i)("Field") + " as integer" & vbCrLf

                End If
            Else
                ' With flag off, every field is declared as string.
                vararray += "dim f_" + dt.Rows(i)("Field") + " as string" & vbCrLf
            End If
        Next
        vararray &= "'--下面是定义变量end--" & vbCrLf & vbCrLf
        Return vararray
    End Function
  
End Class
