using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class {tablename} : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        GridView1.DataSource = cls_db.GetDataTable("select * from {tablename}");
        GridView1.DataBind();
    }
}
