<%@ Page Language="C#" %>
<script runat="server">
{control_define}
{createDefineVar}
    protected void Page_Load(object sender, EventArgs e)
    {
        string sql = "";
        string action = Request.QueryString["action"] ?? "";
        if (Request.Form["bt_save"] != null)
        {
{request}
{check}
            if (action == "add")
            {
{sql_exsit_insert}
{sql_insert}
{get_insert_id_tj}
{pic_deal}
{clear_control}
            }
            else
            {
{sql_exsit_update}
{sql_update}
            }
        }
        else
        {
{setControlValue}
        }
    }
</script>
<html>
<head>
<meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
<title>{tablename}</title>
{js}
<script type="text/javascript">
function check_form() {
{js_check}
  return true;
}
</script>
</head>
<body>
<form id="pub_topic" method="post" action="?action=<%=Request.QueryString["action"]%>" onsubmit="return check_form();">
{form}
<input type="submit" name="bt_save" value="Save" />
</form>
</body>
</html>
