<?php
require_once("conn.php");
{phpfunction}
if (@$_GET["action"] == "del") {
    ${primaryKey} = $_GET["{primaryKey}"];
{delcode}
    header("Location: {phpfile}");
    exit;
}
$seekby = @$_GET["seekby"];
$keyword = addslashes(@$_GET["keyword"]);
$tj = ($seekby != "" && $keyword != "") ? " where $seekby like '%$keyword%'" : "";
$result = mysql_query("select * from {tablename}" . $tj . "{orderby}");
?>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>{tablename}</title></head>
<body>
<form method="get" action="{phpfile}">
<select name="seekby">
{seekby}</select>
<input type="text" name="keyword" value="<?php echo htmlspecialchars(@$_GET["keyword"]); ?>" />
<input type="submit" value="Search" />
</form>
<table width="100%" border="1" cellspacing="0" cellpadding="2">
<tr>
{columnTitle}<td>&nbsp;</td></tr>
<?php while ($r = mysql_fetch_array($result)) { ?>
<tr>
{columnValue}<td><a href="{phpModifyFile}?flag=mod&{primaryKey}=<?php echo $r["{primaryKey}"]; ?>">Edit</a> <a href="{phpfile}?action=del&{primaryKey}=<?php echo $r["{primaryKey}"]; ?>">Delete</a></td></tr>
<?php } ?>
</table>
</body>
</html>
