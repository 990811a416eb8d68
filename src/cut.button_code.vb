' Turns one button row from a layout table into page markup, with the markup's form chosen by the
' target file extension held in the first row of dt_system_set. One function emits an image button
' and the other a text submit button. For .aspx and .ascx targets, each also appends a C# click
' handler to the shared code_cs buffer, so the markup and the handler code are built together in
' one call.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports ocr.WEB
Imports ocr.ocrAPI
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Windows.Forms

Partial Public Module cut
  
    ''' <summary>
    ''' Builds an image button whose picture path is all_path_is_absolute &amp; "images/" &amp;
    ''' div_name &amp; "/" &amp; div_name &amp; "_" &amp; name &amp; "." &amp; out_format; for
    ''' example, div_name "top", name "ok" and out_format "png" give images/top/top_ok.png.
    ''' </summary>
    Public Function create_is_button_img_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim out As String = ""
        Dim ctl_name As String = a("ctl_name")
        ' An extension that matches no Case returns an empty string and adds nothing to code_cs.
        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                out &= "<input type=""image"" name=""" & ctl_name & """ id=""bt_" & div_name & "_" & a("name") & """ src=""" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & """ width='" & a("w") & "' height='" & a("h") & "'>"
            Case ".asp", ".asp(Include)"
                out &= "<input type=""image"" name=""" & ctl_name & """ id=""bt_" & div_name & "_" & a("name") & """ src=""" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & """ width='" & a("w") & "' height='" & a("h") & "'>"
            Case ".jsp", ".jsp(Include)"
                out &= "<input type=""image"" name=""" & ctl_name & """ id=""bt_" & div_name & "_" & a("name") & """ src=""" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & """ width='" & a("w") & "' height='" & a("h") & "'>"
            Case ".aspx", ".ascx"
                ' The onclick value ctl_name & "_Click" must match the method name written to
                ' code_cs below, or the server page would point at a handler that does not exist.
                out &= "<asp:ImageButton ID=""" & ctl_name & """ runat=""server"" ImageUrl=""" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & """ width='" & a("w") & "' height='" & a("h") & "' onclick=""" & ctl_name & "_Click"" style=""position:absolute;width:" & a("w") & "px;height:" & a("h") & "px;background:transparent;border:0px;"" />"

                ' ImageClickEventArgs is the event-argument type of ImageButton's Click; the body
                ' is the row's server_click text, inserted as is on one line.
                code_cs &= "    protected void " & ctl_name & "_Click(object sender, ImageClickEventArgs e)" & NL
                code_cs &= "    {" & NL
                code_cs &= "        " + a("server_click").ToString & NL
                code_cs &= "    }" & NL
            Case ".php", ".php(Include)"
                out &= "<input type=""image"" name=""" & ctl_name & """ id=""bt_" & div_name & "_" & a("name") & """ src=""" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & """ width='" & a("w") & "' height='" & a("h") & "'>"
        End Select
        Return out
    End Function
    ''' <summary>
    ''' Builds a text submit button labelled with ctl_value; its id is ctl_name itself, whereas the
    ''' image button's id is "bt_" plus div_name and the row's name.
    ''' </summary>
    Public Function create_is_button_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim out As String = ""
        Dim ctl_name As String = a("ctl_name")
        Dim ctl_value As String = a("ctl_value")
        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                out &= "<input type=""submit"" name=""" & ctl_name & """ id=""" & ctl_name & """ value=""" & ctl_value & """ style='width:" & a("w") & "px;height:" & a("h") & "px;' />"
            Case ".asp", ".asp(Include)"
                out &= "<input type=""submit"" name=""" & ctl_name & """ id=""" & ctl_name & """ value=""" & ctl_value & """ style='width:" & a("w") & "px;height:" & a("h") & "px;' />"
            Case ".jsp", ".jsp(Include)"
                out &= "<input type=""submit"" name=""" & ctl_name & """ id=""" & ctl_name & """ value=""" & ctl_value & """ style='width:" & a("w") & "px;height:" & a("h") & "px;' />"
            Case ".aspx", ".ascx"
                out &= "<asp:Button ID=""" & ctl_name & """ runat=""server"" Text=""" & ctl_value & """ width='" & a("w") & "' height='" & a("h") & "' onclick=""" & ctl_name & "_Click"" style=""position:absolute;width:" & a("w") & "px;height:" & a("h") & "px;"" />"

                ' A plain Button's Click handler takes EventArgs, unlike the ImageClickEventArgs
                ' used for image buttons.
                code_cs &= "    protected void " & ctl_name & "_Click(object sender, EventArgs e)" & NL
                code_cs &= "    {" & NL
                code_cs &= "        " + a("server_click").ToString & NL
                code_cs &= "    }" & NL
            Case ".php", ".php(Include)"
                out &= "<input type=""submit"" name=""" & ctl_name & """ id=""" & ctl_name & """ value=""" & ctl_value & """ style='width:" & a("w") & "px;height:" & a("h") & "px;' />"
        End Select
        Return out
    End Function

End Module
