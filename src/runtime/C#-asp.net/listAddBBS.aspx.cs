using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class {tablename} : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
{组合框初始化}
{setControlValue}
        }
    }
    protected void bt_save_Click(object sender, EventArgs e)
    {
{pic_deal}
{aspcode}
    }
}
