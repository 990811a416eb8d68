/*
 * Reads the row whose id matches the id query-string value, on every load.
 */
using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class {tablename} : System.Web.UI.Page
{
{field_define}
    protected void Page_Load(object sender, EventArgs e)
    {
        DataTable dt = cls_db.GetDataTable("select * from {tablename} where id='" + (Request.QueryString["id"] ?? "").Replace("'", "''") + "'");
        // With no matching row, the field reads below are skipped.
        if (dt.Rows.Count == 0) return;
{field_get_value}
    }
}
