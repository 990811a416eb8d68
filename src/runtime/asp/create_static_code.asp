<%@LANGUAGE="VBSCRIPT"%>
<!--#include file="openconn.asp"-->
<%
' Builds {filename} from its template and the current data.
Function LoadFile(p)
    Dim s : Set s = Server.CreateObject("ADODB.Stream")
    s.Type = 2 : s.Charset = "utf-8" : s.Open : s.LoadFromFile Server.MapPath(p)
    LoadFile = s.ReadText : s.Close
End Function
Sub SaveText(p, t)
    Dim s : Set s = Server.CreateObject("ADODB.Stream")
    s.Type = 2 : s.Charset = "utf-8" : s.Open : s.WriteText t
    s.SaveToFile Server.MapPath(p), 2 : s.Close
End Sub
Dim html
html = LoadFile("../template/{filename}")
{create_static_code}
SaveText "../{filename}", html
Response.Write "{filename} created."
%>
