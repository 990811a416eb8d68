Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Data
Imports System.Text
Imports Microsoft.Win32
Imports System.IO
Imports ICSharpCode
Imports ICSharpCode.TextEditor.Document
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports MultiColumnComboBoxEx
Imports UnRARNET
Imports System.threading
Imports SimplePsd
Imports System.Management
Imports System.Security.Cryptography
Imports System.Web
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports System.Drawing.Imaging.PixelFormat
Imports System.Drawing.Text

Partial Public Module power

    ''' <summary>
    ''' Writes the page for one of two output sets picked by num, along with its images, CSS,
    ''' scripts and Flash files. Returns False if file_path is empty, the extension setting is
    ''' unknown, the user declines an overwrite, or registration is cancelled.
    ''' </summary>
    Public Function out_div1(ByVal dt As DataTable, ByVal pic As Image, ByVal dlg As dlg_out_set, ByVal file_path As String, ByVal tmp As String, ByVal lbl As Label, ByVal num As Integer, ByVal pb As ProgressBar) As Boolean
        If file_path = "" Then
            Return False
        End If
        Dim is_out_file As Boolean = False
        Dim is_out_code As Boolean = False
        Dim is_out_pic As Boolean = False
        Dim is_out_js As Boolean = False
        Dim is_out_css As Boolean = False

        ' If num is neither 1 nor 2, every flag stays False, so only the Flash step at the end
        ' runs.
        Select Case num
            Case 1
                is_out_file = dlg.out_file.Checked
                is_out_code = dlg.out_cs.Checked
                is_out_pic = dlg.out_pic.Checked
                is_out_js = dlg.out_js.Checked
                is_out_css = dlg.out_css.Checked
            Case 2
                is_out_file = dlg.out_file1.Checked
                is_out_code = dlg.out_cs1.Checked
                is_out_pic = dlg.out_pic1.Checked
                is_out_js = dlg.out_js1.Checked
                is_out_css = dlg.out_css1.Checked
        End Select
        Dim is_error As Boolean
        Dim out_file_name As String
        ' Each "(Include)" setting writes the same extension as its plain form. For .aspx and
        ' .ascx the setting itself is appended. Any other value stops here, before anything is
        ' written.
        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".html", ".html(Include)"
                out_file_name = file_path & "\" & tmp & ".html"
            Case ".htm", ".htm(Include)"
                out_file_name = file_path & "\" & tmp & ".htm"
            Case ".asp", ".asp(Include)"
                out_file_name = file_path & "\" & tmp & ".asp"
            Case ".php", ".php(Include)"
                out_file_name = file_path & "\" & tmp & ".php"
            Case ".jsp", ".jsp(Include)"
                out_file_name = file_path & "\" & tmp & ".jsp"
            Case ".aspx"
                out_file_name = file_path & "\" & tmp & dt_system_set.Rows(0).Item("file_ext")
            Case ".ascx"
                out_file_name = file_path & "\" & tmp & dt_system_set.Rows(0).Item("file_ext")
            Case Else
                MessageBox.Show("no file ext")
                Return False
        End Select
        ' This is set even when the page file itself is not written.
        preview_file_name = out_file_name
        ' This changes the shared div_content itself, so out_swf and later callers see the
        ' substituted text, not the placeholder.
        div_content = div_content.Replace("{file_name}", tmp)
        Dim head As String = ""
        ' A base tag is emitted only when site_url is non-empty. Otherwise {base} is removed from
        ' the page.
        If dt_system_set.Rows(0).Item("site_url").ToString <> "" Then head = "<base href=""" & dt_system_set.Rows(0).Item("site_url") & """>" Else head = ""
        div_content = div_content.Replace("{base}", head)
        ' The overwrite question comes before any slicing, so declining leaves the folder
        ' untouched.
        If is_out_file Then
            If File.Exists(out_file_name) Then
                If MessageBox.Show("File:" & out_file_name & " has existed in the current location. Do you want to overwrite?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
            End If
        End If
        '是否对图片进行切片
        If is_out_pic Then
            If file_path <> "" Then
                '============切取各模块图片========================
                If is_out_cancel Then Return False
                If is_out_pic Then
                    If tmp <> "" Then
                        If Directory.Exists(file_path & "\images\" & tmp) = False Then MkDir(file_path & "\images\" & tmp)
                    Else
                        If Directory.Exists(file_path & "\images\") = False Then MkDir(file_path & "\images\")
                    End If
                    ' Unregistered users may export at most 20 slice rows. Above that, a cancelled
                    ' login returns False before any image is cut.
                    If is_reg = False And dt.Rows.Count > 20 Then
                        MessageBox.Show("Sorry, your free trial period is due, please register!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Dim f As New login
                        If f.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
                    End If
                    ' An empty slice table skips cutting, but the images folder has already been
                    ' created.
                    If dt.Rows.Count > 0 Then
                        out_pics(dt, pic, file_path, tmp, lbl, pb)
                        out_bgs.out_bg_img(file_path, tmp)
                    End If
                End If
                '=============切各模块图片结束===================
            End If
        End If
        If is_out_file Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".html", ".htm", ".html(Include)", ".htm(Include)", ".asp", ".php", ".jsp", ".asp(Include)", ".php(Include)", ".jsp(Include)"
                    CreateTextFile(out_file_name)
                    writeText(out_file_name, 1, div_content)
                Case ".aspx"
                    CreateTextFile(out_file_name)
                    writeText(out_file_name, 1, div_content)
                    If is_out_code Then
                        ' The template is read from the program folder. Its {file_name} and
                        ' {code_cs} placeholders are filled before it is written next to the page
                        ' as a .cs file.
                        Dim resx As String = ReadTextFile(System.Windows.Forms.Application.StartupPath & "\web.aspx.cs.bin")
                        CreateTextFile(out_file_name & ".cs")
                        resx = resx.Replace("{file_name}", tmp)
                        resx = resx.Replace("{code_cs}", code_cs)
                        writeText(out_file_name & ".cs", 1, resx)
                    End If
                Case ".ascx"
                    CreateTextFile(out_file_name)
                    writeText(out_file_name, 1, div_content)
                    If is_out_code Then
                        Dim resx As String = ReadTextFile(System.Windows.Forms.Application.StartupPath & "\web.ascx.cs.bin")
                        CreateTextFile(out_file_name & ".cs")
                        resx = resx.Replace("{file_name}", tmp)
                        resx = resx.Replace("{code_cs}", code_cs)
                        writeText(out_file_name & ".cs", 1, resx)
                    End If
            End Select
        End If
        If is_out_css Then
            ' A value of "2" writes style.css into the images folder for tmp, made here if the
            ' images were not exported. A value of "3" writes tmp.css under a css folder. Any other
            ' value writes no CSS.
            If out_css_in = "2" Then
                If Directory.Exists(file_path & "\images\" & tmp) = False Then Directory.CreateDirectory(file_path & "\images\" & tmp)
                CreateTextFile(file_path & "\images\" & tmp & "\style.css")
                writeText(file_path & "\images\" & tmp & "\style.css", 1, css)
            End If
            If out_css_in = "3" Then
                If tmp <> "" Then
                    If Directory.Exists(file_path & "\css") = False Then MkDir(file_path & "\css")
                Else
                    If Directory.Exists(file_path & "\css") = False Then MkDir(file_path & "\css")
                End If
                CreateTextFile(file_path & "\css\" & tmp & ".css")
                writeText(file_path & "\css\" & tmp & ".css", 1, css)
            End If
        End If
        If is_out_js Then
            out_js(file_path)
        End If
        ' Flash players are copied whatever the checkboxes say, as long as the page references
        ' them.
        out_swf(file_path)

        out_div1 = Not is_error
    End Function

    ''' <summary>
    ''' Writes the static page and the code that regenerates it, then copies images, CSS and the
    ''' page into copy_path.
    ''' </summary>
    Public Function out_div2(ByVal dt As DataTable, ByVal pic As Image, ByVal file_name As String, ByVal dlg As dlg_out_set1, ByVal out_file_name As String, ByVal out_file_name1 As String, ByVal file_path As String, ByVal code_path As String, ByVal copy_path As String, ByVal tmp As String, ByVal lbl As Label, ByVal pb As ProgressBar) As Boolean
        If dlg.out_html.Checked = True Then
            If File.Exists(out_file_name) Then
                If MessageBox.Show("File:" & out_file_name & " has existed in the current location. Do you want to overwrite?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
            End If
        End If
        ' Substitution happens on a copy, so div_content keeps whatever placeholders it still has.
        div_static_content = div_content
        div_static_content = div_static_content.Replace("{file_name}", tmp)
        Dim head As String = ""
        If dt_system_set.Rows(0).Item("site_url").ToString <> "" Then head = "<base href=""" & dt_system_set.Rows(0).Item("site_url") & """>" Else head = ""
        div_static_content = div_static_content.Replace("{base}", head)
        Dim is_error As Boolean
        If dlg.out_pic.Checked = True Then
            If file_path <> "" Then
                '============切取各模块图片========================
                If is_out_cancel Then Return False
                If dlg.out_pic.Checked Then
                    If tmp <> "" Then
                        If Directory.Exists(file_path & "\images\" & tmp) = False Then MkDir(file_path & "\images\" & tmp)
                    Else
                        If Directory.Exists(file_path & "\images\") = False Then MkDir(file_path & "\images\")
                    End If
                    If is_reg = False And dt.Rows.Count > 20 Then
                        MessageBox.Show("Sorry, your free trial period is due, please register!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Dim f As New login
                        If f.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
                    End If
                    If dt.Rows.Count > 0 Then
                        out_pics(dt, pic, file_path, tmp, lbl, pb)
                        out_bgs.out_bg_img(file_path, tmp)
                    End If
                End If
                '=============切各模块图片结束===================
            End If
        End If
        If dlg.out_css.Checked Then
            If out_css_in = "2" Then
                If Directory.Exists(file_path & "\images\" & tmp) = False Then Directory.CreateDirectory(file_path & "\images\" & tmp)
                CreateTextFile(file_path & "\images\" & tmp & "\style.css")
                writeText(file_path & "\images\" & tmp & "\style.css", 1, css)
            End If
            If out_css_in = "3" Then
                If tmp <> "" Then
                    If Directory.Exists(file_path & "\css") = False Then MkDir(file_path & "\css")
                Else
                    If Directory.Exists(file_path & "\css") = False Then MkDir(file_path & "\css")
                End If
                CreateTextFile(file_path & "\css\" & tmp & ".css")
                writeText(file_path & "\css\" & tmp & ".css", 1, css)
            End If
        End If
        If dlg.out_html.Checked = True Then
            CreateTextFile(out_file_name)
            writeText(out_file_name, 1, div_static_content)
        End If
        ' The generator file gets its own overwrite question. Declining it returns False after the
        ' page and images are already written.
        If dlg.out_code.Checked Then
            If File.Exists(out_file_name1) Then
                If MessageBox.Show("File: " & out_file_name1 & " has existed in the current location. Do you want to overwrite?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
            End If
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".php", ".jsp", ".asp(Include)", ".php(Include)", ".jsp(Include)"
                    ' This template is read with Encoding.Default, the system ANSI code page,
                    ' unlike the scripts, which are read as UTF-8.
                    Dim sr1 As New StreamReader(System.Windows.Forms.Application.StartupPath & "\asp\create_static_code.asp", Encoding.Default)
                    Dim resx As String = sr1.ReadToEnd
                    sr1.Close()
                    ' The generator is told to produce file_name plus ".htm".
                    resx = resx.Replace("{filename}", file_name & ".htm")
                    resx = resx.Replace("{create_static_code}", div_static_code)
                    If File.Exists(out_file_name1) Then File.Delete(out_file_name1)
                    CreateTextFile(out_file_name1)
                    writeText(out_file_name1, 1, resx)
                Case ".aspx"
                    CreateTextFile(out_file_name1)
                    writeText(out_file_name1, 1, div_content)
                    If is_out_code() Then
                        Dim resx As String = ReadTextFile(System.Windows.Forms.Application.StartupPath & "\web.aspx.cs.bin")
                        Dim s As String
                        CreateTextFile(out_file_name1 & ".cs")
                        s = ""
                        ' The generated Page_Load fills html from ../template/tmp.htm. It saves to
                        ' the "filename" query value only when that resolves inside the parent
                        ' folder, and otherwise saves to ../tmp.htm.
                        s &= "private void Page_Load(object sender, System.EventArgs e){" & NL
                        s &= "    string html = cls_db.LoadFile(""../template/" & tmp & ".htm"");" & NL
                        s &= div_static_code
                        s &= "" & NL
                        s &= "           //创建htm文件" & NL
                        s &= "           if (Request.QueryString[""filename""] != null && Request.QueryString[""filename""] != """")" & NL
                        s &= "           {" & NL
                        ' Trimming and then adding exactly one backslash makes the prefix test
                        ' stop at a folder boundary. For example, a root of "C:\site\" does not
                        ' match "C:\site2\a.htm".
                        s &= "               string root_dir = System.IO.Path.GetFullPath(Server.MapPath(""../"")).TrimEnd('\\') + ""\\"";" & NL
                        s &= "               string target_file = System.IO.Path.GetFullPath(Server.MapPath(""../"" + Request.QueryString[""filename""]));" & NL
                        s &= "               if (target_file.StartsWith(root_dir, System.StringComparison.OrdinalIgnoreCase))" & NL
                        s &= "               {" & NL
                        s &= "                   cls_db.SaveText(""../"" + Request.QueryString[""filename""], html);" & NL
                        s &= "               }" & NL
                        s &= "           }" & NL
                        s &= "           else" & NL
                        s &= "           {" & NL
                        s &= "               cls_db.SaveText(""../" & tmp & ".htm"", html);" & NL
                        s &= "           }" & NL
                        s &= "   }" & NL
                        resx = resx.Replace("{file_name}", tmp)
                        resx = resx.Replace("{code_cs}", s)
                        writeText(out_file_name1 & ".cs", 1, resx)
                    End If
                Case ".ascx"
                    CreateTextFile(out_file_name1)
                    writeText(out_file_name1, 1, div_static_code)
                    If is_out_code() Then
                        Dim resx As String = ReadTextFile(System.Windows.Forms.Application.StartupPath & "\web.ascx.cs.bin")
                        CreateTextFile(out_file_name1 & ".cs")
                        resx = resx.Replace("{file_name}", tmp)
                        resx = resx.Replace("{code_cs}", code_cs)
                        writeText(out_file_name1 & ".cs", 1, resx)
                    End If
            End Select
        End If
        ' Directory.GetFiles does not recurse, so only files directly inside the images folder for
        ' tmp are copied.
        If dlg.out_pic.Checked Then
            Dim tmp_dir As String
            tmp_dir = copy_path & "\images\" & tmp
            If Directory.Exists(tmp_dir) = False Then Directory.CreateDirectory(tmp_dir)
            Dim fileListArray() As String
            fileListArray = Directory.GetFiles(file_path & "\images\" & tmp)
            Dim i As Integer
            Dim file_name_tmp As String
            For i = 0 To fileListArray.Length - 1
                ' Keeps only the name after the last separator. For example,
                ' "D:\out\images\home\a.gif" becomes "a.gif".
                file_name_tmp = fileListArray(i).Substring(fileListArray(i).LastIndexOfAny("\/".ToCharArray()) + 1)
                FileCopy(fileListArray(i), tmp_dir & "\" & file_name_tmp)
            Next
        End If
        If dlg.out_css1.Checked Then
            If out_css_in = "2" Then
                If Directory.Exists(copy_path & "\images\" & tmp) = False Then Directory.CreateDirectory(copy_path & "\images\" & tmp)
                FileCopy(file_path & "\images\" & tmp & "\style.css", copy_path & "\images\" & tmp & "\style.css")
            End If
            If out_css_in = "3" Then
                CreateTextFile(file_path & "\css\" & tmp & ".css")
                writeText(file_path & "\css\" & tmp & ".css", 1, css)
                If Directory.Exists(copy_path & "\css") = False Then Directory.CreateDirectory(copy_path & "\css")
                FileCopy(file_path & "\css\" & tmp & ".css", copy_path & "\css\" & tmp & ".css")
            End If
        End If
        If dlg.out_html1.Checked Then
            Dim out_file_html As String
            ' Only the file name is kept, so the page lands directly in copy_path.
            out_file_html = out_file_name.Substring(out_file_name.LastIndexOfAny("\/".ToCharArray()) + 1)
            If File.Exists(copy_path & "\" & out_file_html) Then
                If MessageBox.Show("File: " & out_file_html & " has existed in the current location. Do you want to overwrite?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
            End If
            FileCopy(out_file_name, copy_path & "\" & out_file_html)
        End If
        ' Unlike out_div1, scripts are always emitted here, with no checkbox controlling them.
        out_js(file_path)
        out_swf(file_path)

        out_div2 = Not is_error
    End Function

    ''' <summary>
    ''' Copies only the players whose file name appears in div_content, overwriting any existing
    ''' copy, into file_path followed by all_path_is_absolute.
    ''' </summary>
    Public Sub out_swf(ByVal file_path As String)
        If file_path = "" Then Exit Sub
        Dim path As String = file_path & all_path_is_absolute
        Dim s As String = ""
        If div_content.IndexOf("focus.swf") <> -1 Then
            System.IO.File.Copy(Application.StartupPath & "\swf\focus.swf", path & "\focus.swf", True)
        End If
        '如果是bcastr3幻灯片，则需要复制bcastr3.swf
        If div_content.IndexOf("bcastr3.swf") <> -1 Then
            System.IO.File.Copy(Application.StartupPath & "\swf\bcastr3.swf", path & "\bcastr3.swf", True)
        End If
        '如果是bcastr4幻灯片，则需要复制bcastr4.swf
        If div_content.IndexOf("bcastr4.swf") <> -1 Then
            System.IO.File.Copy(Application.StartupPath & "\swf\bcastr4.swf", path & "\bcastr4.swf", True)
            ' Writes one XML file per row flagged "1" with type "Bcastr4". Both comparisons are
            ' exact and case-sensitive, and rows come from the module-level dt.
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("is_swf_switch").ToString = "1" And dt.Rows(i).Item("is_swf_switch_type").ToString = "Bcastr4" Then
                    swf_bcastr4.create_flash_switch_code4_xml(dt, "", dt.Rows(i), file_path)
                End If
            Next
        End If
        If div_content.IndexOf("pixviewer.swf") <> -1 Then
            System.IO.File.Copy(Application.StartupPath & "\swf\pixviewer.swf", path & "\pixviewer.swf", True)
        End If
        If div_content.IndexOf("jcplayer.swf") <> -1 Then
            System.IO.File.Copy(Application.StartupPath & "\swf\jcplayer.swf", path & "\jcplayer.swf", True)
        End If
    End Sub

    ''' <summary>
    ''' Each script is handled independently and is copied only when js_file names it, so their
    ''' order does not matter.
    ''' </summary>
    Public Sub out_js(ByVal file_path As String)
        If file_path = "" Then Exit Sub
        out_js_content("swfobject_source.js", file_path)
        out_js_content("gl_function.js", file_path)
        out_js_content("gl_MSClass.js", file_path)
        out_js_content("JTimer.js", file_path)
        out_js_content("jquery-1.8.2.min.js", file_path)
        out_js_content("jquery.bgiframe.js", file_path)
        out_js_content("jquery.slide.js", file_path)
        out_js_content("DD_belatedPNG_0.0.8a.js", file_path)
        out_js_content("jquery.scroll-follow.js", file_path)
    End Sub

    Public Sub out_js_content(ByVal jsFileName As String, ByVal file_path As String)
        ' This is a plain substring test on js_file, so names do not need separators between them.
        If js_file.IndexOf(jsFileName) = -1 Then Exit Sub
        Dim path As String = file_path & all_path_is_absolute
        Dim s As String = ""
        ' FileMode.Open throws if the script is missing from the program's js folder.
        Dim fs As New FileStream(Application.StartupPath & "\js\" & jsFileName, FileMode.Open)
            Dim br As New BinaryReader(fs)
            ' CInt overflows for files larger than Int32.MaxValue bytes. The bytes are decoded as
            ' UTF-8 and then rewritten through writeText.
            s = System.Text.Encoding.GetEncoding("utf-8").GetString(br.ReadBytes(CInt(fs.Length)), 0, CInt(fs.Length))
            br.Close()
            fs.Close()
            If Not System.IO.Directory.Exists(path & "\js") Then System.IO.Directory.CreateDirectory(path & "\js")
            CreateTextFile(path & "\js\" & jsFileName)
            writeText(path & "\js\" & jsFileName, 1, s)

    End Sub

    ''' <summary>
    ''' Tests whether a control point falls inside any selected slice, using the zoomed coordinates.
    ''' </summary>
    Public Function isInSelectArea(ByVal Ctl_cut1 As ctl_cut, ByVal p1 As Point) As Boolean
        Dim i As Integer
        Dim p As Point
        Dim count As Integer
        Dim is_in As Boolean = False
        count = 0
        ' Subtracting _x and _y converts the point into the image space of the ctl_cut control.
        p.X = p1.X - Ctl_cut1._x
        p.Y = p1.Y - Ctl_cut1._y
        ' These are declared as Object, so the Decimal arithmetic below is late-bound.
        Dim x1, x2, y1, y2 As Object
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") = True Then
                ' Slice bounds are scaled by percent, and the edges count as inside. For example,
                ' x=100, w=50 and percent=0.5 give the range 50 to 75.
                x1 = dt.Rows(i).Item("x") * percent
                x2 = (dt.Rows(i).Item("x") + dt.Rows(i).Item("w")) * percent
                y1 = dt.Rows(i).Item("y") * percent
                y2 = (dt.Rows(i).Item("y") + dt.Rows(i).Item("h")) * percent
                If p.X >= x1 And p.X <= x2 And p.Y >= y1 And p.Y <= y2 Then
                    is_in = True
                    Exit For
                End If
            End If
        Next
        ' A hit alone is not enough. The result is True only when get_string_char_num of
        ' flag_select_id with ',' is above 2.
        If is_in And get_string_char_num(flag_select_id, ","c) > 2 Then
            is_in = True
        Else
            is_in = False
        End If
        Return is_in
    End Function

End Module
