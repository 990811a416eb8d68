<%@ Page Language="C#" AutoEventWireup="true" CodeFile="list_view.aspx.cs" Inherits="{tablename}" %>
<html>
<head runat="server">
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
</head>
<body>
<form id="pub_topic" runat="server">
<table width="100%" border="1" cellspacing="0" cellpadding="2">
{table_value}
</table>
</form>
</body>
</html>
