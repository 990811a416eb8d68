<%@LANGUAGE="VBSCRIPT"%>
<!--#include file="openconn.asp"-->
<%
Dim rs, sql, rsd, {primaryKey}
{aspfunction}
%>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>{tablename}</title></head>
<body>
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{columnTitle}</tr>
<%
Set rs = Server.CreateObject("ADODB.RecordSet")
rs.Open "select * from {tablename}{orderby}", conn, 1, 1
Do While Not rs.EOF
%>
<tr>
{columnValue}</tr>
<%
    rs.MoveNext
Loop
rs.Close
%>
</table>
</body>
</html>
