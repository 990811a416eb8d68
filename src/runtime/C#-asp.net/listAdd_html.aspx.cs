using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class {tablename} : System.Web.UI.Page
{
{createDefineVar}
    protected void Page_Load(object sender, EventArgs e)
    {
        string sql = "";
        string action = Request.QueryString["action"] ?? "";
{combox_init}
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
}
