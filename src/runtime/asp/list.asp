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
Dim keyword, tj, page, i
keyword = Replace(Request("keyword"), "'", "''")
tj = ""
{seek_code}
{seek_combox_code}
If tj <> "" Then tj = " where 1=1 " & tj
page = Request("page") : If Not IsNumeric(page) Or page = "" Then page = 1
%>
<form method="get" action="{aspfile}">
{seek_combox}
<input type="text" name="keyword" value="<%=Server.HTMLEncode(Request("keyword"))%>" />
<input type="submit" value="Search" />
</form>
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{columnTitle}<td>&nbsp;</td></tr>
<%
Set rs = Server.CreateObject("ADODB.RecordSet")
rs.Open "select * from {tablename}" & tj & "{orderby}", conn, 1, 1
If Not rs.EOF Then rs.PageSize = 20 : rs.AbsolutePage = CInt(page)
i = 0
Do While Not rs.EOF And i < 20
%>
<tr>
{columnValue}<td><a href="{aspModifyFile}?flag=edit&{primaryKey}=<%=rs("{primaryKey}")%>">Edit</a> <a href="{aspfile}?action=del&{primaryKey}=<%=rs("{primaryKey}")%>">Delete</a></td></tr>
<%
    i = i + 1
    rs.MoveNext
Loop
%>
</table>
<form method="get" action="{aspfile}">
{page_combox_control}
<a href="{aspfile}?{page_combox}page=<%=page - 1%>">Previous</a> <a href="{aspfile}?{page_combox}page=<%=page + 1%>">Next</a>
</form>
<% rs.Close %>
</body>
</html>
