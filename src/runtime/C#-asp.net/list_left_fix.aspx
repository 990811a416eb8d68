<%@ Page Language="C#" AutoEventWireup="true" CodeFile="list_left_fix.aspx.cs" Inherits="{tablename}" %>
<html>
<head runat="server">
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
</head>
<body>
<form id="pub_topic" runat="server">
{seek_combox}
<asp:DropDownList ID="seekby" runat="server">
{seekby}</asp:DropDownList>
<asp:TextBox ID="keyword" runat="server" />
<asp:Button ID="bt_seek" runat="server" Text="Search" OnClick="bt_seek_Click" />
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{left_columnTitle}{right_columnTitle}<td>&nbsp;</td></tr>
<asp:Repeater ID="Repeater1" runat="server"><ItemTemplate>
<tr>
{left_columnValue}{right_columnValue}<td><a href="{aspModifyFile}.aspx?{primaryKey}=<%# Eval("{primaryKey}") %>">Edit</a> <a href="{aspfile}.aspx?action=del&{primaryKey}=<%# Eval("{primaryKey}") %>">Delete</a></td></tr>
</ItemTemplate></asp:Repeater>
</table>
<asp:Button ID="bt_excel" runat="server" Text="Excel" OnClick="bt_excel_Click" />
</form>
</body>
</html>
