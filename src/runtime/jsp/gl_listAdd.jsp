<%@ page contentType="text/html; charset=UTF-8" pageEncoding="UTF-8" %>
<%@ page import="java.sql.*" %>
<jsp:useBean id="cls_db" scope="page" class="gl.cls_db" />
<%
String msg = "";
String sql = "";
ResultSet rs = null;
String action = request.getParameter("action") == null ? "" : request.getParameter("action");
String {primaryKey} = request.getParameter("{primaryKey}") == null ? "" : request.getParameter("{primaryKey}");
{var_define1}
{var_define2}
if (action.equals("add") || action.equals("mod")) {
{request}
{jsp_check}
    if (action.equals("add")) {
{sql_exsit_insert}
{sql_insert}
    } else {
{sql_exsit_update}
{sql_update}
    }
    if ({exec_sql}) {
        out.print("<script>alert('Saved.');</script>");
{control_clear}
    }
}
if (!{primaryKey}.equals("")) {
    rs = cls_db.OpenSql("select * from {tablename} where {primaryKey}='" + {primaryKey}.replace("'", "''") + "'");
    if (rs.next()) {
{set_control_value}
    }
}
%>
<html>
<head>
<meta http-equiv="Content-Type" content="text/html; charset=UTF-8" />
<title>{tablename}</title>
</head>
<body>
<script type="text/javascript">
function check_form() {
{check_js}
  return true;
}
</script>
<form name="pub_topic" method="post" action="?action=<%=({primaryKey}.equals("") ? "add" : "mod")%>&{primaryKey}=<%={primaryKey}%>" onsubmit="return check_form();">
{form}
<input type="submit" value="Save" />
</form>
</body>
</html>
