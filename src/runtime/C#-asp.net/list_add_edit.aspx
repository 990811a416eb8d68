<%@ Page Language="C#" AutoEventWireup="true" CodeFile="list_add_edit.aspx.cs" Inherits="{tablename}" %>
<html>
<head runat="server">
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
<script type="text/javascript">
function check_form() {
{check_js}
  return true;
}
</script>
{js}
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
{columnTitle}<td>&nbsp;</td></tr>
<asp:Repeater ID="Repeater1" runat="server"><ItemTemplate>
<tr>
{columnValue}<td><a href="{aspModifyFile}.aspx?{primaryKey}=<%# Eval("{primaryKey}") %>">Edit</a> <a href="{aspfile}.aspx?action=del&{primaryKey}=<%# Eval("{primaryKey}") %>">Delete</a></td></tr>
</ItemTemplate></asp:Repeater>
</table>
<asp:Button ID="bt_excel" runat="server" Text="Excel" OnClick="bt_excel_Click" />
<hr />
{form}
<asp:Button ID="bt_save" runat="server" Text="Save" OnClientClick="return check_form();" OnClick="bt_save_Click" />
</form>
</body>
</html>
