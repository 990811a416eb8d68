Imports System.Data.OleDb
Imports System.IO
Imports System.Text

Partial Public Module power

    ''' <summary>
    ''' Adds field to t when it is missing ("Boolean" gives a Boolean column, "" and "Memo" give
    ''' text) and puts defaultValue into every existing row. An existing column is left alone.
    ''' </summary>
    Public Sub check_new_data_field(ByVal t As DataTable, ByVal field As String, ByVal typeLabel As String, ByVal defaultValue As String)
        If t.Columns.Contains(field) Then Exit Sub
        Dim c As DataColumn = t.Columns.Add(field, If(typeLabel = "Boolean", GetType(Boolean), GetType(String)))
        Dim v As Object = Convert.ChangeType(defaultValue, c.DataType)
        For Each r As DataRow In t.Rows
            r(c) = v
        Next
    End Sub

    ''' <summary>
    ''' Same as check_new_data_field, then makes defaultValue the column's DefaultValue, so rows
    ''' added later start with it, and fills it into rows that hold no value.
    ''' </summary>
    Public Sub set_new_data_field(ByVal t As DataTable, ByVal field As String, ByVal typeLabel As String, ByVal defaultValue As String)
        check_new_data_field(t, field, typeLabel, defaultValue)
        Dim c As DataColumn = t.Columns(field)
        c.DefaultValue = Convert.ChangeType(defaultValue, c.DataType)
        For Each r As DataRow In t.Rows
            If IsDBNull(r(c)) Then r(c) = c.DefaultValue
        Next
    End Sub

    ''' <summary>
    ''' Access design file: True when t already has field. Otherwise the column is added to table
    ''' ("" gives a text column, else the Jet type given, e.g. "LONG" or "Memo") and False is
    ''' returned, so the caller can seed it.
    ''' </summary>
    Public Function check_data_field(ByVal conn As OleDbConnection, ByVal t As DataTable, ByVal table As String, ByVal field As String, ByVal type As String) As Boolean
        If t.Columns.Contains(field) Then Return True
        ExecuteSql(conn, "alter table [" & table & "] add column [" & field & "] " & If(type = "", "text", type))
        Return False
    End Function

    ''' <summary>
    ''' Access design file: adds the system_set columns that check_new_data_structure adds to
    ''' dt_system_set.
    ''' </summary>
    Public Sub check_data_systemset(ByVal conn As OleDbConnection)
        For Each f As String In ("title,keyword,description,js_file,pre_load_pics,font_size,font_family,static_html_path,code_path,copy_to_path," & _
                "img_auto_size_bg_color,color_ul,color_li,color_span,pic_edit_tool,path_is_absolute,out_path,site_url,css_sprite,ul_li_no_name," & _
                "html_include,ie6_png,body_start,body_end,body_start_include,body_end_include").Split(","c)
            check_data_field(conn, dt_system_set, "system_set", f, "")
        Next
    End Sub

    ''' <summary>
    ''' Whole file as text, read like the page templates (Encoding.Default, a byte order mark
    ''' wins).
    ''' </summary>
    Public Function ReadTextFile(ByVal path As String) As String
        Using sr As New StreamReader(path, Encoding.Default)
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Creates path empty, or empties it. The folder must exist.
    ''' </summary>
    Public Sub CreateTextFile(ByVal path As String)
        File.Create(path).Close()
    End Sub

    ''' <summary>
    ''' The program writes its paths with backslashes. File and folder calls find them under Mono
    ''' (MONO_IOMAP), but Image.Save hands the name to GDI+ as it is: image files are saved
    ''' under this form of the path, with the separator of this system.
    ''' </summary>
    Public Function os_path(ByVal path As String) As String
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' mode 0 overwrites path in Encoding.Default (templates, read back so by refresh_div); mode 1
    ''' appends to it in the output encoding (out_file_encode "utf8" gives UTF-8, anything else
    ''' GB2312, as the {out_file_encode} placeholder says).
    ''' </summary>
    Public Sub writeText(ByVal path As String, ByVal mode As Integer, ByVal text As String)
        Dim enc As Encoding = Encoding.Default
        If mode = 1 Then enc = If(out_file_encode = "utf8", New UTF8Encoding(False), Encoding.GetEncoding("GB2312"))
        Using sw As New StreamWriter(path, mode = 1, enc)
            sw.Write(text)
        End Using
    End Sub

    ''' <summary>
    ''' Colours every range from startMark up to and including the next endMark. The search
    ''' ignores case, like SeekColorWord; a startMark with no endMark after it is left as it is.
    ''' </summary>
    Public Sub SeekColorIt(ByVal startMark As String, ByVal endMark As String, ByVal c As Color, ByVal rtb As RichTextBox)
        Try
            Dim index As Integer = rtb.Find(startMark, RichTextBoxFinds.None)
            While index >= 0
                Dim index2 As Integer = rtb.Find(endMark, index + startMark.Length, RichTextBoxFinds.None)
                If index2 < 0 Then Exit While
                rtb.SelectionStart = index
                rtb.SelectionLength = index2 + endMark.Length - index
                rtb.SelectionColor = c
                index = rtb.Find(startMark, index2 + endMark.Length, RichTextBoxFinds.None)
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets key=value in [section] of the INI file iniPath, creating the file, the section or the
    ''' key as needed (managed stand-in for WritePrivateProfileString).
    ''' </summary>
    Public Sub WriteINI(ByVal section As String, ByVal key As String, ByVal value As String, ByVal iniPath As String)
        Dim lines As New List(Of String)
        If File.Exists(iniPath) Then lines.AddRange(File.ReadAllLines(iniPath, Encoding.Default))
        Dim i As Integer = lines.FindIndex(Function(l) l.Trim().Equals("[" & section & "]", StringComparison.OrdinalIgnoreCase))
        If i = -1 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            i += 1
            Do While i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[")
                Dim p As Integer = lines(i).IndexOf("="c)
                If p > 0 AndAlso lines(i).Substring(0, p).Trim().Equals(key, StringComparison.OrdinalIgnoreCase) Then Exit Do
                i += 1
            Loop
            If i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[") Then
                lines(i) = key & "=" & value
            Else
                lines.Insert(i, key & "=" & value)
            End If
        End If
        File.WriteAllLines(iniPath, lines.ToArray(), Encoding.Default)
    End Sub

    ''' <summary>
    ''' Downloads url into the file localPath.
    ''' </summary>
    Public Sub DownFile(ByVal url As String, ByVal localPath As String)
        Using wc As New System.Net.WebClient()
            wc.DownloadFile(url, localPath)
        End Using
    End Sub

    ''' <summary>
    ''' Whether out_div2 also writes the .aspx.cs/.ascx.cs code-behind: the "CS Files" box of the
    ''' export dialog, the box out_div1 reads.
    ''' </summary>
    Public Function is_out_code() As Boolean
        Return _dlg_out_set.out_cs.Checked
    End Function

    ''' <summary>
    ''' The data-bound img of a region: src is upload_path followed by the img_field value of the
    ''' region's data source (same expressions as create_data_bg_code), or the slice image when no
    ''' img_field is set; with data_link the image links there, link_field adding the record's
    ''' value as template_item_field_id. An unrecognised file_ext returns "".
    ''' </summary>
    Public Function create_data_img_code(ByVal dt As DataTable, ByVal space_level As String, ByVal div_name As String, ByVal a As DataRow) As String
        Dim n As String = get_data_source_name(dt, a)
        Dim f As Func(Of String, String)
        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".asp", ".asp(Include)", ".jsp", ".jsp(Include)"
                f = Function(x) "<%=rs_" & n & "(""" & x & """)%>"
            Case ".aspx", ".ascx"
                f = Function(x) "<%=dt_" & n & ".Rows[i_" & n & "][""" & x & """]%>"
            Case ".php", ".php(Include)"
                f = Function(x) "<?php echo($r_" & n & "[""" & x & """]);?>"
            Case Else
                Return ""
        End Select
        Dim src As String = all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format
        If a("img_field").ToString <> "" Then src = a("upload_path").ToString & f(a("img_field").ToString)
        Dim size_code As String = ""
        If a("img_auto_scale").ToString = "1" Then size_code = " onload=""resizeimg(this," & a("w") & "," & a("h") & ");"""
        Dim r As String = "<img id='img_" & a("name") & "' src='" & src & "' width='" & a("w") & "' height='" & a("h") & "' border='0'" & size_code & create_js_action(dt, div_name, a) & "/>"
        If a("data_link").ToString <> "" Then
            Dim href As String = a("data_link").ToString
            If a("link_field").ToString <> "" Then href &= If(href.IndexOf("?") <> -1, "&", "?") & a("template_item_field_id").ToString & "=" & f(a("link_field").ToString)
            r = "<a href='" & href & "' target='" & a("data_link_target").ToString & "'>" & r & "</a>"
        End If
        Return space_level & "     " & r & NL
    End Function

    ''' <summary>
    ''' Fills tv with the site folder: the root shows site_path, each node has its name as Text,
    ''' its full path as ToolTipText and "folder" or "file" as Tag (image 0 or 1).
    ''' </summary>
    Public Sub fill_site_tree(ByVal tv As TreeView)
        tv.Nodes.Clear()
        Dim root As TreeNode = tv.Nodes.Add(site_path)
        root.ToolTipText = site_path
        root.Tag = "folder"
        If site_path <> "" AndAlso Directory.Exists(site_path) Then add_site_tree_nodes(root, site_path)
        root.Expand()
    End Sub

    Private Sub add_site_tree_nodes(ByVal node As TreeNode, ByVal path As String)
        For Each d As String In Directory.GetDirectories(path)
            Dim n As TreeNode = node.Nodes.Add(IO.Path.GetFileName(d))
            n.ToolTipText = d
            n.Tag = "folder"
            add_site_tree_nodes(n, d)
        Next
        For Each f As String In Directory.GetFiles(path)
            Dim n As TreeNode = node.Nodes.Add(IO.Path.GetFileName(f))
            n.ToolTipText = f
            n.Tag = "file"
            n.ImageIndex = 1
            n.SelectedImageIndex = 1
        Next
    End Sub
End Module
