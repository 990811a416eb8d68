<%@ page contentType="text/html; charset=UTF-8" pageEncoding="UTF-8" import="java.sql.*" %>
<jsp:useBean id="cls_db" scope="page" class="gl.cls_db" />
<%
String sql = "";
ResultSet rs = null;
String tj = "";
String keyword = request.getParameter("keyword") == null ? "" : request.getParameter("keyword").replace("'", "''");
if ("del".equals(request.getParameter("action"))) {
    String {primaryKey} = request.getParameter("{primaryKey}");
{delcode}
    response.sendRedirect("{aspfile}");
    return;
}
{seek_init}
{seek_code}
{seek_combox_code}
%>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=UTF-8" /><title>{tablename}</title>
<script type="text/javascript">
{seek_event}
</script>
</head>
<body>
<form method="get" action="{aspfile}">
{seek_combox}
<input type="text" name="keyword" value="<%=keyword%>" />
<input type="submit" value="Search" />
</form>
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{columnTitle}<td>&nbsp;</td></tr>
<%
{combox_data}
rs = cls_db.OpenSql("select * from {tablename} where 1=1 " + tj + "{orderby}");
while (rs.next()) {
%>
<tr>
{columnValue}<td><a href="{aspModifyFile}?{primaryKey}=<%=rs.getString("{primaryKey}")%>">Edit</a> <a href="{aspfile}?action=del&{primaryKey}=<%=rs.getString("{primaryKey}")%>">Delete</a></td></tr>
<% } %>
</table>
</body>
</html>
