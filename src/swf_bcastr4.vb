' Builds the page markup and the data feed for a bcastr4 Flash image switcher, driven by one
' DataRow of module settings. create_flash_switch_code4 emits the object tag that points the
' player at a get_xml_<name> file. The extension of that file depends on whether the row lists
' fixed images or on the site-wide page type setting. create_flash_switch_code4_xml derives the
' same file name. For a fixed image list it calls write_static, which builds the full XML document
' and saves it through out_file; for a database source it assembles ASP, ASP.NET, PHP or JSP
' script text that emits the item list from a record set at request time. Shared settings come
' from power (system settings, site path, newline) and cut (data source name, table code).
Imports Microsoft
Imports System.Data.OleDb
Imports System.Text
Imports System.IO


''' <summary>
''' Every member is Shared, so callers use the class without an instance. Each method reads its
''' settings from the passed DataRow a, and the DataRow indexer throws if a named column such as
''' name, w, h or is_swf_files is absent.
''' </summary>
Public Class swf_bcastr4

    ''' <summary>
    ''' Returns the HTML that embeds bcastr4.swf and passes the data file name in the xml query
    ''' parameter. Every line is prefixed with _space_level so the block lines up with the
    ''' surrounding page. Example: name "ad1", w 300, h 200 and a .php setting give
    ''' data="bcastr4.swf?xml=get_xml_ad1.php" width="300" height="200" id="vcastrad1".
    ''' </summary>
    Public Shared Function create_flash_switch_code4(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _to_str As String = ""

        '处理第二个层
        Dim file As String = ""
        ' A non-empty is_swf_files means the images are a fixed list, so the data is a plain .xml
        ' file whatever the site's page type.
        If a("is_swf_files").ToString() <> "" Then
            file = "get_xml_" & a("name") & ".xml"
        Else
            ' Otherwise the extension follows the first row of the system settings table, so the
            ' data page runs as the same kind of server page as the site; each "(Include)" variant
            ' maps to the same extension as its plain form. A setting that matches no case leaves
            ' file empty, and the xml parameter then carries no name.
            Select Case power.dt_system_set.Rows(0).Item("file_ext")
                ' Static HTML sites run no script, so they also point at an .xml file.
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    file = "get_xml_" & a("name") & ".xml"
                ' Both .aspx and .ascx sites get an .aspx data page.
                Case ".aspx", ".ascx"
                    file = "get_xml_" & a("name") & ".aspx"
                Case ".php", ".php(Include)"
                    file = "get_xml_" & a("name") & ".php"
                Case ".asp", ".asp(Include)"
                    file = "get_xml_" & a("name") & ".asp"
                Case ".jsp", ".jsp(Include)"
                    file = "get_xml_" & a("name") & ".jsp"
            End Select
        End If

        ' The URL appears in both the data attribute and the movie param, so the player receives
        ' it whichever of the two the browser reads.
        _to_str &= _space_level & "  <object type=""application/x-shockwave-flash"" data=""bcastr4.swf?xml=" & file & """  width=""" & a("w") & """ height=""" & a("h") & """ id=""vcastr" & a("name") & """>" & power.NL
        _to_str &= _space_level & "	    <param name=""movie"" value=""bcastr4.swf?xml=" & file & """ />" & power.NL
        ' Transparent wmode lets the page background show through the Flash area.
        _to_str &= _space_level & "      <param name=""wmode"" value=""transparent"">" & power.NL
        _to_str &= _space_level & "  </object>" & power.NL
        Return _to_str
    End Function


    ''' <summary>
    ''' Produces the data side of the switcher. With a fixed list it writes the XML file under
    ''' file_path at once. With a database source it builds script text for the chosen server
    ''' language in data_db, and for ASP a whole page in data_table_code, that walks the record set
    ''' and emits one item element per row with an image value.
    ''' </summary>
    Public Shared Sub create_flash_switch_code4_xml(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow, ByVal file_path As String)
        '处理第二个层
        Dim file As String = ""
        ' This choice must match the one in create_flash_switch_code4, or the embedded URL would
        ' name a different file from the one produced here.
        If a("is_swf_files").ToString() <> "" Then
            file = "get_xml_" & a("name") & ".xml"
        Else
            Select Case power.dt_system_set.Rows(0).Item("file_ext")
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    file = "get_xml_" & a("name") & ".xml"
                Case ".aspx", ".ascx"
                    file = "get_xml_" & a("name") & ".aspx"
                Case ".php", ".php(Include)"
                    file = "get_xml_" & a("name") & ".php"
                Case ".asp", ".asp(Include)"
                    file = "get_xml_" & a("name") & ".asp"
                Case ".jsp", ".jsp(Include)"
                    file = "get_xml_" & a("name") & ".jsp"
            End Select
        End If

        Dim data_table_code As String = ""
        Dim link As String = ""

        ' Suffix of the variables the generated script reads: rs_<ds_name> in ASP and JSP,
        ' dt_<ds_name> in ASP.NET, $r_<ds_name> in PHP.
        Dim ds_name As String = cut.get_data_source_name(dt, a)

        ' Colors are stored in web form; removing "#" lets them be written as Flash hex numbers,
        ' so "#336699" becomes 0x336699 in the config.
        Dim titleBgColor As String = a("is_swf_switch_bg_color").replace("#", "")
        Dim titleTextColor As String = a("is_swf_switch_color").replace("#", "")
        Dim btnDefaultColor As String = a("is_swf_switch_button_color").replace("#", "")

        ' Each config line is itself a line of generated ASP that appends to str. The first line
        ' has no str=str&" prefix because the ASP page builder prefixes it, with four tabs, when
        ' it inserts data_config.
        Dim data_config As String = ""
        data_config &= "			 <roundCorner>0</roundCorner>""" & power.NL
        data_config &= _space_level & "str=str&""			 <autoPlayTime>8</autoPlayTime>""" & power.NL
        data_config &= _space_level & "str=str&""			 <isHeightQuality>false</isHeightQuality>""" & power.NL
        data_config &= _space_level & "str=str&""			 <blendMode>normal</blendMode>""" & power.NL
        data_config &= _space_level & "str=str&""			 <transDuration>1</transDuration>""" & power.NL
        data_config &= _space_level & "str=str&""			 <windowOpen>_self</windowOpen>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnSetMargin>auto 5 5 auto</btnSetMargin>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnDistance>20</btnDistance>""" & power.NL
        data_config &= _space_level & "str=str&""			 <titleBgColor>0x" & titleBgColor & "</titleBgColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <titleTextColor>0x" & titleTextColor & "</titleTextColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <titleBgAlpha>.75</titleBgAlpha>""" & power.NL
        data_config &= _space_level & "str=str&""			 <titleMoveDuration>1</titleMoveDuration>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnAlpha>.7</btnAlpha>""" & power.NL
        ' Button text reuses the title text color here, while write_static fixes it to white.
        data_config &= _space_level & "str=str&""			 <btnTextColor>0x" & titleTextColor & "</btnTextColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnDefaultColor>0x" & btnDefaultColor & "</btnDefaultColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnHoverColor>0xff9900</btnHoverColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <btnFocusColor>0xff6600</btnFocusColor>""" & power.NL
        data_config &= _space_level & "str=str&""			 <changImageMode>click</changImageMode>""" & power.NL
        data_config &= _space_level & "str=str&""			 <isShowBtn>true</isShowBtn>""" & power.NL
        ' Only the exact value "1" turns titles on; any other value, such as "0" or empty text,
        ' gives false.
        If a("is_swf_show_title") = "1" Then
            data_config &= _space_level & "str=str&""			 <isShowTitle>true</isShowTitle>""" & power.NL
        Else
            data_config &= _space_level & "str=str&""			 <isShowTitle>false</isShowTitle>""" & power.NL
        End If
        data_config &= _space_level & "str=str&""			 <scaleMode>noBorder</scaleMode>""" & power.NL
        data_config &= _space_level & "str=str&""			 <transform>blur</transform>""" & power.NL
        data_config &= _space_level & "str=str&""			 <isShowAbout>true</isShowAbout>""" & power.NL
        data_config &= _space_level & "str=str&""			 <titleFont>Arial</titleFont>""" & power.NL
        Dim data_db As String
        data_db = ""
        ' A fixed list is complete at generation time, so it is written to disk now and needs no
        ' server script.
        If a("is_swf_files").ToString() <> "" Then
            ' The path joins file_path with the same get_xml_<name>.xml name the embed code uses.
            write_static(file_path & "\" & file, dt, _space_level, a)
        Else
            Select Case power.dt_system_set.Rows(0).Item("file_ext")
                ' A static HTML site with no fixed list gets no data script.
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                Case ".asp", ".asp(Include)"
                    ' Without a data_table there is no record set, so the item loop is skipped,
                    ' but the ASP page wrapper below is still built.
                    If a("data_table").ToString() <> "" Then


                        ' Generated VBScript walks rs_<ds_name> to EOF. For each row whose image
                        ' field is not empty it appends an item element to items, and afterward it
                        ' adds the collected items to str.
                        data_db &= _space_level & "     items=""""" & power.NL
                        data_db &= _space_level & "     if not rs_" & ds_name & ".eof then" & power.NL
                        data_db &= _space_level & "         do while not rs_" & ds_name & ".eof" & power.NL
                        data_db &= _space_level & "        	  if rs_" & ds_name & "(""" & a("img_field") & """) <> """" then" & power.NL
                        data_db &= _space_level & "     	         items=items&""<item>""" & power.NL

                        Dim c As String

                        ' c is the link expression spliced into a VBScript string literal: it
                        ' closes the literal, concatenates the record's link field and reopens the
                        ' literal. When data_link already has a query, the id parameter is joined
                        ' with %26 rather than a raw &, which XML text does not allow unescaped.
                        If a("data_link").ToString() <> "" Then
                            If a("data_link").ToString().IndexOf("?") <> -1 Then
                                ' Example: data_link "list.asp?t=1", template_item_field_id "id",
                                ' link_field "nid" and ds_name "news" give the emitted line
                                ' items=items&"<link>list.asp?t=1%26id=" & rs_news("nid")&
                                ' "</link>".
                                c = "" & a("data_link") & "%26" & a("template_item_field_id") & "=" & """ & rs_" & ds_name & "(""" & a("link_field") & """)& """
                            Else
                                c = "" & a("data_link") & "?" & a("template_item_field_id") & "=" & """ & rs_" & ds_name & "(""" & a("link_field") & """)& """
                            End If
                        Else
                            ' With no data_link the link is the record's link field value as is;
                            ' the %26 replacement acts on the column name text, not on the value
                            ' read at run time.
                            c = """&rs_" & ds_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)& """
                        End If

                        data_db &= _space_level & "     	         		items=items&""<link>" & c & "</link>""" & power.NL
                        ' upload_path is placed literally before the image field value, with no
                        ' separator added between them.
                        data_db &= _space_level & "     	         		items=items&""<image>" & a("upload_path") & """ & rs_" & ds_name & "(""" & a("img_field") & """)&""</image>""" & power.NL
                        data_db &= _space_level & "     	         	    items=items&""<title>"" & rs_" & ds_name & "(""" & a("template_item_field_title") & """)&""</title>""" & power.NL
                        data_db &= _space_level & "     	         items=items&""</item>""" & power.NL
                        data_db &= _space_level & "     	      end if" & power.NL
                        data_db &= _space_level & "            rs_" & ds_name & ".movenext" & power.NL
                        data_db &= _space_level & "         loop" & power.NL
                        data_db &= _space_level & "     " & power.NL
                        data_db &= _space_level & "     end if" & power.NL
                        ' The items string is added to str only after the loop ends, so all items
                        ' land together inside the channel element.
                        data_db &= _space_level & "     str=str&items" & power.NL

                    End If
                    ' The page opens with the openconn.asp include and cut's data table code,
                    ' ahead of the script block that reads rs_<ds_name>.
                    data_table_code &= "<!--#include file=""openconn.asp"" -->" & power.NL
                    data_table_code &= cut.create_data_table_code(dt, _space_level, a)


                    data_table_code &= "<%" & power.NL
                    ' Inside the generated VBScript the doubled quotes are escapes, so the output
                    ' declaration reads version="1.0" encoding="utf-8".
                    data_table_code &= "str=str&""<?xml version=""""1.0"""" encoding=""""utf-8""""?>""" & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & "<data>""" & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & Chr(9) & "<channel>""" & power.NL
                    ' data_db sits between the channel tags, so each record becomes a channel
                    ' item, and the config block follows it.
                    data_table_code &= data_db & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & Chr(9) & "</channel>""" & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & Chr(9) & " <config>""" & power.NL
                    ' This string supplies the str=str&" prefix and indentation for data_config's
                    ' first line.
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & Chr(9) & Chr(9) & data_config & "" & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & Chr(9) & " </config>""" & power.NL
                    data_table_code &= "str=str&""" & Chr(9) & Chr(9) & "</data>""" & power.NL
                    data_table_code &= "str=str&""</xml>""" & power.NL
                    ' The whole XML is built in str and written once at the end of the page.
                    data_table_code &= "Response.write(str)" & power.NL
                    data_table_code &= "%>" & power.NL
                Case ".aspx", ".ascx"
                    If a("data_table").ToString() <> "" Then
                        ' Generated C# inside <% %> loops over the dt_<ds_name> rows by index and
                        ' writes the items with Response.Write instead of collecting them in str.
                        data_db &= _space_level & "     <%" & power.NL
                        data_db &= _space_level & "     string items="""";" & power.NL
                        data_db &= _space_level & "     if (dt_" & ds_name & ".Rows.Count > 0)" & power.NL
                        data_db &= _space_level & "     {" & power.NL
                        data_db &= _space_level & "         imgUrl="""";" & power.NL
                        data_db &= _space_level & "         imgtext="""";" & power.NL
                        data_db &= _space_level & "         imgLink="""";" & power.NL
                        data_db &= _space_level & "         for (i = 0; i < dt_" & ds_name & ".Rows.Count; i++)" & power.NL
                        data_db &= _space_level & "         {" & power.NL
                        data_db &= _space_level & "         " & power.NL
                        ' In this branch a row is skipped only when its image cell is null.
                        data_db &= _space_level & "        	  if (dt_" & ds_name & ".Rows[i][""" & a("img_field") & """] != null)" & power.NL
                        data_db &= _space_level & "     	      {" & power.NL
                        Dim c As String

                        If a("data_link").ToString() <> "" Then
                            If a("data_link").ToString().IndexOf("?") <> -1 Then
                                ' Only this branch also encodes ampersands already inside
                                ' data_link, so every & in the resulting link becomes %26.
                                c = "" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """+dt_" & ds_name & ".Rows[i][""" & a("link_field") & """]"
                            Else
                                c = "" & a("data_link") & "?" & a("template_item_field_id") & "=" & """+dt_" & ds_name & ".Rows[i][""" & a("link_field") & """]"
                            End If
                        Else
                            c = """+dt_" & ds_name & ".Rows[i][""" & a("link_field").ToString.Replace("&", "%26") & """]"
                        End If

                        data_db &= _space_level & "     	         items=items+""<item>"";" & power.NL

                        data_db &= _space_level & "     	         		items=items&""<link>" & c & "+ ""</link>"";" & power.NL
                        data_db &= _space_level & "     	         		items=items&""<image>" & a("upload_path") & """ + dt_" & ds_name & ".Rows[i][""" & a("img_field") & """] + ""</image>"";" & power.NL
                        ' The generated C# removes double quotes from the title text before
                        ' placing it in the XML.
                        data_db &= _space_level & "     	         	    items=items&""<title>""+ dt_" & ds_name & ".Rows[i][""" & a("template_item_field_title") & """].ToString().Replace(""\"""","""") + ""</title>"";" & power.NL
                        data_db &= _space_level & "     	         items=items+""</item>"";" & power.NL
                        data_db &= _space_level & "     	      }" & power.NL
                        data_db &= _space_level & "         }" & power.NL
                        data_db &= _space_level & "     " & power.NL
                        ' The items are written only when the table has at least one row, because
                        ' this write sits inside the Rows.Count check.
                        data_db &= _space_level & "     Response.Write(items);" & power.NL
                        data_db &= _space_level & "     " & power.NL
                        data_db &= _space_level & "     }" & power.NL
                        data_db &= _space_level & "     %>" & power.NL

                    End If
                Case ".php", ".php(Include)"
                    If a("data_table").ToString() <> "" Then
                        data_db &= _space_level & "     <?" & power.NL
                        data_db &= _space_level & "         $items="""";" & power.NL
                        ' Generated PHP fetches rows from $result_<name>, keyed by the module name
                        ' rather than ds_name, into $r_<ds_name>, and keeps rows whose image field
                        ' is not empty.
                        data_db &= _space_level & "         while($r_" & ds_name & "=$db->fetch_row($result_" & a("name") & ")){" & power.NL
                        data_db &= _space_level & "        	  if($r_" & ds_name & "[""" & a("img_field") & """] != """"){" & power.NL
                        Dim c As String

                        If a("data_link").ToString() <> "" Then
                            If a("data_link").ToString().IndexOf("?") <> -1 Then
                                ' Example: data_link "p.php?c=2", id field "id", link_field "nid"
                                ' and ds_name "n" give "p.php?c=2%26id=" . $r_n["nid"], a quoted
                                ' PHP string joined to the row value.
                                c = """" & a("data_link") & "%26" & a("template_item_field_id") & "=""" & " . $r_" & ds_name & "[""" & a("link_field") & """]"
                            Else
                                c = """" & a("data_link") & "?" & a("template_item_field_id") & "=""" & " . $r_" & ds_name & "[""" & a("link_field") & """]"
                            End If
                        Else
                            c = "rs_" & ds_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)"
                        End If

                        data_db &= _space_level & "     	         items=items.""<item>"";" & power.NL

                        data_db &= _space_level & "     	         		items=items.""<link>""." & c & ". ""</link>"";" & power.NL
                        ' The image is the quoted upload_path joined to the row's image field.
                        data_db &= _space_level & "     	         		items=items.""<image>"". """ & a("upload_path") & """ . $r_" & ds_name & "[""" & a("img_field") & """] . ""</image>"";" & power.NL
                        data_db &= _space_level & "     	         	    items=items.""<title>"". $r_" & ds_name & "[""" & a("template_item_field_title") & """] . ""</title>"";" & power.NL
                        data_db &= _space_level & "     	         items=items.""</item>"";" & power.NL
                        data_db &= _space_level & "     	      }" & power.NL
                        data_db &= _space_level & "         }" & power.NL
                        data_db &= _space_level & "     echo(items);" & power.NL
                        data_db &= _space_level & "     ?>" & power.NL

                    End If
                Case ".jsp", ".jsp(Include)"
                    If a("data_table").ToString() <> "" Then
                        ' The JSP branch emits a record-set loop of the same shape as the ASP one
                        ' (rs_<ds_name>, eof, movenext) inside <% %>, and writes the items with
                        ' Response.Write before the closing end if.
                        data_db &= _space_level & "     <%" & power.NL
                        data_db &= _space_level & "     items=""""" & power.NL
                        data_db &= _space_level & "     if not rs_" & ds_name & ".eof then" & power.NL
                        data_db &= _space_level & "         do while not rs_" & ds_name & ".eof" & power.NL
                        data_db &= _space_level & "        	  if rs_" & ds_name & "(""" & a("img_field") & """) <> """" then" & power.NL
                        Dim c As String

                        If a("data_link").ToString() <> "" Then
                            If a("data_link").ToString().IndexOf("?") <> -1 Then
                                c = """" & a("data_link") & "%26" & a("template_item_field_id") & "=""" & " + rs_" & ds_name & "[""" & a("link_field") & """]"
                            Else
                                c = """" & a("data_link") & "?" & a("template_item_field_id") & "=""" & " + rs_" & ds_name & "[""" & a("link_field") & """]"
                            End If
                        Else
                            c = "rs_" & ds_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)"
                        End If

                        data_db &= _space_level & "     	         items=items+""<item>"";" & power.NL

                        data_db &= _space_level & "     	         		items=items+""<link>""." & c & ". ""</link>"";" & power.NL
                        data_db &= _space_level & "     	         		items=items+""<image>""+ """ & a("upload_path") & """ + rs_" & ds_name & "(""" & a("img_field") & """) + ""</image>"";" & power.NL
                        data_db &= _space_level & "     	         	    items=items+""<title>""+ $r_" & ds_name & "[""" & a("template_item_field_title") & """] + ""</title>"";" & power.NL
                        data_db &= _space_level & "     	         items=items+""</item>"";" & power.NL
                        data_db &= _space_level & "     	      end if" & power.NL
                        ' This call yields the same name already held in ds_name.
                        data_db &= _space_level & "            rs_" & cut.get_data_source_name(dt, a) & ".movenext" & power.NL
                        data_db &= _space_level & "         loop" & power.NL
                        data_db &= _space_level & "         Response.Write(items);" & power.NL
                        data_db &= _space_level & "     " & power.NL
                        data_db &= _space_level & "     end if" & power.NL
                        data_db &= _space_level & "     %>" & power.NL

                    End If
                ' An unrecognised extension produces no data script.
                Case Else

            End Select
        End If
    End Sub


    ''' <summary>
    ''' Builds a complete bcastr4 XML document from the comma-separated is_swf_files list and saves
    ''' it to filename through out_file. The config values match the dynamic path except for the
    ''' fixed white button text.
    ''' </summary>
    Public Shared Sub write_static(ByVal filename As String, ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow)
        Dim data_db As String = ""
        Dim titleBgColor As String = a("is_swf_switch_bg_color").replace("#", "")
        Dim titleTextColor As String = a("is_swf_switch_color").replace("#", "")
        Dim btnDefaultColor As String = a("is_swf_switch_button_color").replace("#", "")
        data_db &= _space_level & "   <?xml version=""1.0"" encoding=""utf-8""?>" & power.NL
        data_db &= _space_level & "   <data>" & power.NL
        data_db &= _space_level & "   	<channel>" & power.NL
        ' Entries are separated by commas, and empty entries, such as those left by a trailing
        ' comma, are skipped.
        Dim a1 As String() = a("is_swf_files").ToString().Split(CChar(","))
        Dim i As Integer
        For i = 0 To a1.Length - 1
            If a1(i) <> "" Then
                ' An entry is either a bare image path or title|link|image, so an entry with pipes
                ' needs at least three parts.
                Dim files_array As String() = a1(i).Split(CChar("|"))
                Dim src2 As String
                If files_array.Length = 1 Then
                    src2 = a1(i)
                Else
                    src2 = (files_array(2))

                End If
                Dim src As String = src2.Replace(power.site_path & "\", "")
                src = src.Replace("\", "/")
                ' A bare path gets empty link and title elements, so every item has the same four
                ' children.
                If files_array.Length = 1 Then
                    data_db &= _space_level & "   		<item>" & power.NL
                    data_db &= _space_level & "   			<link></link>" & power.NL
                    data_db &= _space_level & "   			<image>" & (src) & "</image>" & power.NL
                    data_db &= _space_level & "   			<title></title>" & power.NL
                    data_db &= _space_level & "   		</item>" & power.NL
                Else
                    data_db &= _space_level & "   		<item>" & power.NL
                    data_db &= _space_level & "   			<link>" & (files_array(1)) & "</link>" & power.NL
                    data_db &= _space_level & "   			<image>" & (src) & "</image>" & power.NL
                    data_db &= _space_level & "   			<title>" & (files_array(0)) & "</title>" & power.NL
                    data_db &= _space_level & "   		</item>" & power.NL
                End If
            End If
        Next i
        data_db &= _space_level & "   		" & power.NL
        data_db &= _space_level & "   	</channel>" & power.NL
        data_db &= _space_level & "   	<config>	" & power.NL
        data_db &= _space_level & "   		<roundCorner>0</roundCorner>" & power.NL
        data_db &= _space_level & "   		<autoPlayTime>8</autoPlayTime>" & power.NL
        data_db &= _space_level & "   		<isHeightQuality>false</isHeightQuality>" & power.NL
        data_db &= _space_level & "   		<blendMode>normal</blendMode>" & power.NL
        data_db &= _space_level & "   		<transDuration>1</transDuration>" & power.NL
        data_db &= _space_level & "   		<windowOpen>_self</windowOpen>" & power.NL
        data_db &= _space_level & "   		<btnSetMargin>auto 5 5 auto</btnSetMargin>" & power.NL
        data_db &= _space_level & "   		<btnDistance>20</btnDistance>" & power.NL
        data_db &= _space_level & "   		<titleBgColor>0x" & titleBgColor & "</titleBgColor>" & power.NL
        data_db &= _space_level & "   		<titleTextColor>0x" & titleTextColor & "</titleTextColor>" & power.NL
        data_db &= _space_level & "   		<titleBgAlpha>.75</titleBgAlpha>" & power.NL
        data_db &= _space_level & "   		<titleMoveDuration>1</titleMoveDuration>" & power.NL
        data_db &= _space_level & "   		<btnAlpha>.7</btnAlpha>	" & power.NL
        ' Button text is fixed to white here, unlike the script-generated config, which uses the
        ' title text color.
        data_db &= _space_level & "   		<btnTextColor>0xffffff</btnTextColor>	" & power.NL
        data_db &= _space_level & "   		<btnDefaultColor>0x" & btnDefaultColor & "</btnDefaultColor>" & power.NL
        data_db &= _space_level & "   		<btnHoverColor>0xff9900</btnHoverColor>" & power.NL
        data_db &= _space_level & "   		<btnFocusColor>0xff6600</btnFocusColor>" & power.NL
        data_db &= _space_level & "   		<changImageMode>click</changImageMode>" & power.NL
        data_db &= _space_level & "   		<isShowBtn>true</isShowBtn>" & power.NL
        If a("is_swf_show_title") = "1" Then
            data_db &= _space_level & "   		<isShowTitle>true</isShowTitle>" & power.NL
        Else
            data_db &= _space_level & "   		<isShowTitle>false</isShowTitle>" & power.NL
        End If
        data_db &= _space_level & "   		<scaleMode>noBorder</scaleMode>" & power.NL
        data_db &= _space_level & "   		<transform>blur</transform>" & power.NL
        data_db &= _space_level & "   		<isShowAbout>true</isShowAbout>" & power.NL
        data_db &= _space_level & "   		<titleFont>Arial</titleFont>" & power.NL
        data_db &= _space_level & "   	</config>" & power.NL
        data_db &= _space_level & "   </data>" & power.NL
        ' The file is written once, after the full document has been built in memory.
        out_file(filename, data_db)
    End Sub

    ''' <summary>
    ''' Replaces filename with content encoded as UTF-8. Errors go to power.WriteErr and are not
    ''' rethrown, so the caller sees no failure.
    ''' </summary>
    Public Shared Sub out_file(ByVal filename As String, ByVal content As String)
        Try
            ' CreateNew throws when the file exists, so any existing file is removed first.
            If (File.Exists(filename)) Then
                System.IO.File.Delete(filename)
            End If
            ' The True argument makes the writer put a UTF-8 byte order mark at the start of the
            ' file.
            Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding(True)
            Dim fs As System.IO.FileStream = New FileStream(filename, System.IO.FileMode.CreateNew)
            Dim sr As System.IO.StreamWriter = New System.IO.StreamWriter(fs, utf8)
            sr.Write(content)
            ' Closing the writer flushes its buffered text to the stream before the stream is
            ' closed.
            sr.Close()
            fs.Close()
        Catch ex As Exception
            ' On any failure, such as a locked file or a missing directory, the error is logged
            ' and the method returns normally; if the delete already ran, the old file is gone.
            power.WriteErr(ex, "")
        End Try
    End Sub




End Class
