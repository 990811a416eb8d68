<%@ Page Language="C#" AutoEventWireup="true" CodeFile="listAdd1.aspx.cs" Inherits="{tablename}" %>
<html>
<head runat="server">
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
<script type="text/javascript">
function check_form() {
{check_js}
  return true;
}
{change_js}
</script>
{js}
</head>
<body>
<form id="pub_topic" runat="server">
{form}
<asp:Button ID="bt_save" runat="server" Text="Save" OnClientClick="return check_form();" OnClick="bt_save_Click" />
</form>
</body>
</html>
