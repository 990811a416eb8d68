<%@LANGUAGE="VBSCRIPT"%>
<!--#include file="openconn.asp"-->
<%
Dim rs, sql, rsd, {primaryKey}
{aspfunction}
%>
<%
If Request("action") = "del" Then
    {primaryKey} = Request("{primaryKey}")
{delcode}
    Response.Redirect "{aspfile}"
End If
%>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>{tablename}</title></head>
<body>
<%
Dim seekby, keyword, tj
seekby = Request("seekby") : keyword = Replace(Request("keyword"), "'", "''")
tj = ""
If seekby <> "" And keyword <> "" Then tj = " where " & seekby & " like '%" & keyword & "%'"
%>
<form method="get" action="{aspfile}">
<select name="seekby">
{seekby}</select>
<input type="text" name="keyword" value="<%=Server.HTMLEncode(Request("keyword"))%>" />
<input type="submit" value="Search" />
</form>
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{columnTitle}<td>&nbsp;</td></tr>
<%
Set rs = Server.CreateObject("ADODB.RecordSet")
rs.Open "select * from {tablename}" & tj & "{orderby}", conn, 1, 1
Do While Not rs.EOF
%>
<tr>
{columnValue}<td><a href="{file}?flag=edit&{primaryKey}=<%=rs("{primaryKey}")%>">Edit</a> <a href="{aspfile}?action=del&{primaryKey}=<%=rs("{primaryKey}")%>">Delete</a></td></tr>
<%
    rs.MoveNext
Loop
rs.Close
%>
</table>
</body>
</html>
