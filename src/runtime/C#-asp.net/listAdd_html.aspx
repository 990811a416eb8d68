<%@ Page Language="C#" AutoEventWireup="true" CodeFile="listAdd_html.aspx.cs" Inherits="{tablename}" %>
<html>
<head runat="server">
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
{js}
</head>
<body>
<form id="pub_topic" runat="server">
<script type="text/javascript">
function check_form() { return true; }
</script>
{form}
<input type="submit" name="bt_save" value="Save" onclick="return check_form();" />
</form>
</body>
</html>
