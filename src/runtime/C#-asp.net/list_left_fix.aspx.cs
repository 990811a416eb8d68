using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class {tablename} : System.Web.UI.Page
{
    string tj = "";
{aspfunction}
    protected void Page_Load(object sender, EventArgs e)
    {
        if (Request.QueryString["action"] == "del")
        {
            string {primaryKey} = Request.QueryString["{primaryKey}"];
{delcode}
        }
{seek_init}
        if (!IsPostBack) bind();
    }
    void bind()
    {
        DataTable dt = cls_db.GetDataTable("select * from {tablename} where 1=1 " + tj + "{orderby}");
        Repeater1.DataSource = dt;
        Repeater1.DataBind();
    }
    protected void bt_seek_Click(object sender, EventArgs e)
    {
        tj = "";
        if (keyword.Text != "") tj = " and " + seekby.SelectedValue + " like '%" + keyword.Text.Replace("'", "''") + "%'";
{seek_code}
        bind();
    }
{seek_event}
    protected void bt_excel_Click(object sender, EventArgs e)
    {
        DataTable dt = cls_db.GetDataTable("select * from {tablename} where 1=1 " + tj + "{orderby}");
        System.Text.StringBuilder sb = new System.Text.StringBuilder();
        sb.Append({out_excel_title});
        foreach (DataRow dr in dt.Rows) sb.Append({out_excel_value});
        Response.ContentType = "application/vnd.ms-excel";
        Response.Write(sb.ToString());
        Response.End();
    }
}
