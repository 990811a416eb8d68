' Holds the page designer's shared state (the design DataSet and its tables, selection flags, zoom
' factor and reusable dialogs) plus helper routines that work on it. init_con loads a design XML
' file into ds and binds dt, dt_system_set, dt_help_line and dt_div_css to its tables, so it has
' to run before anything reads those tables or calls add. add maps a rectangle drawn on screen
' into design coordinates, finds the deepest existing region that fully contains it, and appends a
' row that records its parent, level and id path. The remaining routines run OleDb queries, copy
' filtered rows between DataTables, size DataGrid columns, estimate how many characters fit in a
' box and show errors in a modal dialog.
Imports guanlian_help
Imports TreeViewEx
Imports System.Threading
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.Clipboard
Imports System.Xml
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Timer
Imports System.Management
Partial Public Module power
    Public show_news As String
    Public open_new As String
    Public _color_cut As String
    Public _color_ul As String
    Public _color_li As String
    Public _color_help_line As String
    Public _color_area_select As String
    Public _color_cut_selected As String
    Public _color_cut_normal As String
    Public old_width As Integer
    Public old_height As Integer
    Public old_x As Integer
    Public old_y As Integer
    Public pic_file As String
    Public newImage As System.Drawing.Image
    Public old_percent As Integer

    Public haha As String = "tt"
    Public property_ok As Boolean = False
    Public repeat_level As Integer = -1
    Public is_create_static As Boolean = False
    Public is_create_data_banner_admin As Boolean = False
    Public all_path_is_absolute As String = ""

    Public _names_array As New System.Collections.ArrayList

    Public site_path As String = ""

    Public init_ok As Boolean = False
    Public is_select_color As Boolean = False
    Public is_picture_refresh As Boolean = False
    ''' <summary>
    ''' Default path only; init_con overwrites it with the file it was given before reading
    ''' anything.
    ''' </summary>
    Public design_file_name As String = Application.StartupPath & "\resouce.gl.xml"
    Public preview_file_name As String = ""
    Public iniPath As String = all.iniPath

    Public copyright As String = ""
    Public copyright1 As String = ""
    Public sub_copyright As String = ""
    Public copyright_type As String = ""
    Public copyright_num As String = "3.6"
    Public out_css_in As String = "1"
    Public update_url As String = ""
    Public pic_edit_soft As String = ""

    ''' <summary>
    ''' 换行符
    ''' </summary>
    Public NL As String = System.Environment.NewLine

    ''' <summary>
    ''' add maps "ul" to type 1, "li" to type 2 and "切片" to type 0; any other value also leaves type
    ''' 0.
    ''' </summary>
    Public operation_flag As String = ""

    Public div_static_content As String = ""
    Public div_static_code As String = ""
    Public div_content As String = ""
    Public css As String = ""
    Public code_cs As String = ""
    Public js As String = ""
    Public js_file As String = ""

    Public flag_select As String = ""
    Public flag_select_all As Boolean = False
    Public flag_select_id As String = ","
    Public flag_select_index As String = ","
    Public select_shift As Boolean = False

    Public _property_select_tab_index As Integer = 0
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Int32, ByVal lpBuffer As String) As Int32
    Public Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Int32, ByVal dwReserved As Int32) As Int32
    Public Const FLAG_ICC_FORCE_CONNECTION = &H1

    ''' <summary>
    ''' init_con resets and refills this DataSet, and the design tables below are then pointed at
    ''' its tables; until then they are empty standalone tables.
    ''' </summary>
    Public ds As DataSet = New DataSet()
    ''' <summary>
    ''' Design rows, one per region, keyed by an auto-incrementing id column that add relies on to
    ''' give each new row its id and name.
    ''' </summary>
    Public dt As DataTable = New DataTable()
    '子页面，只有ID,PID,LEVEL，几个没有用的字段
    Public dt_tmp_use As DataTable = New DataTable()
    Public dt_help_line As DataTable = New DataTable()
    Public dt_system_set As DataTable = New DataTable()
    Public dt_div_css As DataTable = New DataTable()


    Public sql As String = ""
    Public _err As String = ""

    Public div_name As String = ""

    Public ofd_img_select As New OpenFileDialog
    Public picDialog As New dlg_pic_select
    Public rc As New recent_file_menu
    Public rc1 As New history_file_menu
    Public rc2 As New history_file_menu
    Public fb As New FolderBrowserDialog
    Public _dlg_files As New dlg_files
    Public _dlg_data_tj As New dlg_data_tj
    Public _dlg_data_table As New dlg_table
    Public _dlg_create_cut As New dlg_create_cut
    Public _dlg_create_cut_h As New dlg_create_cut_h
    Public _dlg_set_subject As New dlg_set_subject

    Public level1 As Boolean = True
    Public level2 As Boolean = True
    Public level3 As Boolean = True
    Public level4 As Boolean = True
    Public level5 As Boolean = True
    Public level6 As Boolean = True
    Public level7 As Boolean = True
    Public level8 As Boolean = True
    Public level9 As Boolean = True

    Public ps As PicSize
    ''' <summary>
    ''' Zoom factor between screen and design coordinates; add divides screen values by it, so at
    ''' 0.5 a 100 pixel drag is stored as 200.
    ''' </summary>
    Public percent As Decimal = 1
    Public node_select_status As Boolean = False
    Public is_create_edit_code As Boolean = False
    Private _dlg_out_set As New dlg_out_set
    Private _dlg_out_set1 As New dlg_out_set1
    Public _dlg_out_all As New dlg_out_all
    Public _is_out_all As Boolean = False

    Public auto_upgrade1 As String = "1"
    Public auto_upgrade2 As String = "1"
    Public auto_upgrade3 As String = "1"
    Public auto_upgrade4 As String = "1"

    ''' <summary>
    ''' Needs at least one TableStyle on the grid, because it reads the column styles of
    ''' TableStyles(0) and resizes each one in turn.
    ''' </summary>
    Public Sub AutoSizeTable(ByVal datagrid As DataGrid)
        Dim numCols As Integer = datagrid.TableStyles(0).GridColumnStyles.Count
        Dim i As Integer
        For i = 0 To numCols - 1
            AutoSizeCol(datagrid, i)
        Next
    End Sub

    ''' <summary>
    ''' Columns only grow: a column keeps its width unless the widest measured cell is wider, and
    ''' the column mapped to "id" is never resized.
    ''' </summary>
    Private Sub AutoSizeCol(ByVal datagrid As DataGrid, ByVal col As Integer)
        Dim g As Graphics
        Dim i, numRows As Integer
        Dim sf As StringFormat
        Dim size As SizeF
        Dim width As Single = 0
        numRows = datagrid.VisibleRowCount
        g = Graphics.FromHwnd(datagrid.Handle)
        sf = New StringFormat(StringFormat.GenericTypographic)
        ' Measures rows 0 through VisibleRowCount minus 1, each wrapped at a 500 unit layout
        ' width, so rows past that count do not affect the width.
        For i = 0 To numRows - 1
            size = g.MeasureString(datagrid(i, col).ToString(), datagrid.Font, 500, sf)
            If size.Width > width Then
                width = size.Width
            End If
        Next
        If width > datagrid.TableStyles(0).GridColumnStyles(col).Width And datagrid.TableStyles(0).GridColumnStyles(col).MappingName <> "id" Then
            datagrid.TableStyles(0).GridColumnStyles(col).Width = CInt(width)
        End If
        ' The Graphics object comes from the grid's window handle, so it is released here once
        ' measuring is done.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Any failure while reading or rewriting the file shows a message and exits the application,
    ''' so the table bindings and checks after the Try only run on a successful load.
    ''' </summary>
    Public Sub init_con(ByVal filename As String)
        design_file_name = filename
        ds.Reset()
        ds.Tables.Clear()
        Try
            Dim doc As String = ReadTextFile(design_file_name)
            ' Text without an XML declaration is passed through CryptUtil.ddString and written
            ' back over the file; text containing "<EncryptedData" is decrypted in place by
            ' XMLEncrypt; in both cases ReadXml then reads the rewritten file.
            If (doc.IndexOf("<?xml version=") = -1) Then
                '说明是首次保存，既加密
                Dim enc As New System.Text.UTF8Encoding(True)
                Dim sw As New System.IO.StreamWriter(design_file_name, False)
                sw.WriteLine(CryptUtil.ddString(doc))
                sw.Close()
            ElseIf doc.IndexOf("<EncryptedData") <> -1 Then
                '已经保存过的，加密的，解密并读入
                XMLEncrypt.DecryptFile(design_file_name)
            End If
            ds.ReadXml(design_file_name)
            save_dt1()

        Catch ex As Exception
            MessageBox.Show("There are problems with your design document, please check it!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
            Return
        End Try
        ' Tables are looked up by name, so a file lacking one of these tables leaves the matching
        ' variable as Nothing.
        dt = ds.Tables("design")
        dt_system_set = ds.Tables("system_set")
        dt_help_line = ds.Tables("help_line")
        dt_div_css = ds.Tables("div_css")
        ' These run after the bindings because check_dt_start_num works on dt.
        check_new_data_structure()
        set_data_structure_default()
        check_dt_start_num()
    End Sub

    ''' <summary>
    ''' Errors are shown through WriteErr and do not propagate; the caller then gets an empty or
    ''' partly filled table instead of an exception.
    ''' </summary>
    Public Function GetDataTable(ByVal con As OleDbConnection, ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Try
            Dim da As New OleDbDataAdapter(New OleDbCommand(sql, con))
            da.Fill(dt)
        Catch ex As Exception
            WriteErr(ex, sql)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Clone copies only the schema; Select applies the filter and sort, and ImportRow copies each
    ''' matching row into the new table, leaving old_dt unchanged.
    ''' </summary>
    Public Function GetDataTableFromDataTable(ByVal old_dt As DataTable, ByVal condition As String, ByVal orderby As String) As DataTable
        Dim new_dt As New DataTable
        new_dt = old_dt.Clone
        Dim rows As DataRow() = old_dt.Select(condition, orderby)
        Dim i As Integer
        For i = 0 To rows.Length - 1
            new_dt.ImportRow(rows(i))
        Next
        Return new_dt
    End Function

    ''' <summary>
    ''' Keeps at most top_num matching rows in sort order, so a top_num of 0 or less yields an empty
    ''' table with the same columns.
    ''' </summary>
    Public Function GetDataTableFromDataTable(ByVal top_num As Integer, ByVal old_dt As DataTable, ByVal condition As String, ByVal orderby As String) As DataTable
        Try
            Dim new_dt As New DataTable
            new_dt = old_dt.Clone
            Dim rows As DataRow() = old_dt.Select(condition, orderby)
            Dim i As Integer
            For i = 0 To rows.Length - 1
                If i >= top_num Then
                    Exit For
                End If
                new_dt.ImportRow(rows(i))
            Next
            Return new_dt
        Catch ex As Exception
            WriteErr(ex, condition)
            ' On a bad filter expression the source table itself is returned, not a copy, so any
            ' change the caller makes lands in old_dt.
            Return old_dt
        End Try
    End Function

    ''' <summary>
    ''' Closes the connection if it was open, opens it just for this command and closes it again on
    ''' both success and failure, so a connection passed in open comes back closed.
    ''' </summary>
    Public Function ExecuteSql(ByVal conn As OleDbConnection, ByVal sql As String) As Boolean
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(sql, conn)
        Try
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
            Return True
        Catch ex As Exception
            conn.Close()
            WriteErr(ex, sql)
            Return False
        End Try
    End Function

    Public Function filterHtml(ByVal tmpstr As String) As String

        Return tmpstr

    End Function

    ''' <summary>
    ''' ShowDialog is modal, so the caller that hit the error waits until the user closes the
    ''' dialog.
    ''' </summary>
    Public Sub WriteErr(ByVal ex As Exception, ByVal sql As String)
        Dim d As New dlg_error
        d.TextBox1.Text = "SQL:" & sql & NL & NL & ex.ToString()
        d.ShowDialog()
    End Sub
    ''' <summary>
    ''' Length is counted in bytes of the system default ANSI encoding, so double-byte characters
    ''' count as two; with len 4, "ABCDEF" is cut to "ABCD…".
    ''' </summary>
    Function subStr(ByVal str As String, ByVal len As Integer) As String
        Dim bytestr() As Byte
        Dim strlen As Integer
        strlen = System.Text.Encoding.Default.GetByteCount(str)
        If strlen > len Then
            bytestr = System.Text.Encoding.Default.GetBytes(str.ToCharArray)
            Dim chars(len) As Char
            ' Decoding only the first len bytes with flush False means a double-byte character
            ' split at the cut is held back rather than emitted, so n may be less than len.
            Dim n As Integer = System.Text.Encoding.Default.GetDecoder().GetChars(bytestr, 0, len, chars, 0, False)
            Return New String(chars, 0, n) + "…"
        Else
            Return str
        End If
    End Function

    Function IsDateTime(ByVal strValue As String) As Boolean

        Return IsDate(strValue)

    End Function
    ''' <summary>
    ''' Estimates how many characters fit in a w by h box: pixels per character come from the font
    ''' size, plus more for bold, and the box holds one line per 20 pixels of height.
    ''' </summary>
    Public Function count_field_len(ByVal w As Integer, ByVal h As Integer, ByVal bold As Object, ByVal font_size As String) As Integer
        Dim count As Integer = 0
        Select Case font_size
            Case "12"
                count = 6
            Case "14"
                count = 7
            Case Else
                ' Other sizes use half the point size; the result goes into an Integer with
                ' banker's rounding, so "15" gives 7.5, stored as 8; a non-numeric size throws
                ' here, outside the Try blocks.
                count = Integer.Parse(font_size) / 2
        End Select
        ' DBNull or empty bold counts as not bold.
        If bold IsNot DBNull.Value AndAlso bold.ToString <> "" Then
            If bold = "1" Or bold = True Then
                Select Case font_size
                    Case "12"
                        count = count + 1
                    Case "14"
                        count = count + 2
                    Case "16"
                        count = count + 3
                    Case Else
                        count = count + font_size / 12
                End Select
            End If
        End If
        Dim f As Integer = 0
        ' Example: w 120, h 45, size "12", not bold gives Int(120/6)=20 characters per line times
        ' Int(45/20)=2 lines, so 40; below 20 pixels of height a single line is assumed.
        If h >= 20 Then
            Try
                f = Int(w / count) * Math.Abs(Int(h / 20))
            Catch ex As Exception
                ' A zero character width makes w/count infinite and the Integer conversion
                ' overflow; the Catch turns that into 0.
                f = 0
            End Try
        Else
            Try
                f = Int(w / count)
            Catch ex As Exception
                f = 0
            End Try
        End If
        Return f
    End Function

    ''' <summary>
    ''' Leaves id auto-incrementing with seed 1 and step 1, passing through -1 on the way; unlike
    ''' check_dt_start_num it does not look at the ids already in dt.
    ''' </summary>
    Public Sub init_dt_start_num()
        dt.Columns("id").AutoIncrement = True
        dt.Columns("id").AutoIncrementSeed = -1
        dt.Columns("id").AutoIncrementStep = -1
        dt.Columns("id").AutoIncrementSeed = 1
        dt.Columns("id").AutoIncrementStep = 1      '自动增加字段的步进值
    End Sub

    ''' <summary>
    ''' Only acts when id is not yet auto-incrementing, as after a plain ReadXml; the seed is the
    ''' last row's id plus one, so a last id of 37 makes the next new row 38; it assumes the last
    ''' row carries the highest id, and on an empty table dt.Rows(-1) raises an exception.
    ''' </summary>
    Public Sub check_dt_start_num()
        If dt.Columns("id").AutoIncrement = False Then
            dt.Columns("id").AutoIncrement = True
            dt.Columns("id").AutoIncrementSeed = dt.Rows(dt.Rows.Count - 1).Item("id") + 1
            dt.Columns("id").AutoIncrementStep = 1      '自动增加字段的步进值
        End If
    End Sub

    ''' <summary>
    ''' 添加内容
    ''' </summary>
    ''' <param name="is_tab_item">是否为选项卡分类</param>
    ''' <param name="is_html_tab_item_father">选项卡父元素名称</param>
    ''' <param name="is_html_tab_item_caption">选项卡依附元素标题</param>
    Function add(ByVal Ctl_cut1 As ctl_cut, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal is_tab_item As String, ByVal is_html_tab_item_father As String, ByVal is_html_tab_item_caption As String) As String
        ' Sets _is_Save to False before dt is changed.
        _is_Save = False
        Dim newrow As DataRow
        Dim type As String = "0"
        Dim name As String
        Dim tmp_x As Integer = 0
        Dim tmp_y As Integer = 0
        Dim tmp_w As Integer = 0
        Dim tmp_h As Integer = 0
        Dim area As Integer = 0
        Dim select_div As Boolean = False
        Dim is_lock As Boolean = False
        Dim oldx As Integer = 0
        Dim oldy As Integer = 0
        Dim upid As Integer = 0
        Dim level As Integer = 0
        Dim field_len As Integer = 0
        Dim root_id As String = ""
        Dim is_bg_out As Boolean = False
        Dim url As String = ""
        Dim is_img As Boolean = False
        Dim word As String = ""
        Dim font_size As String = dt_system_set.Rows(0).Item("font_size")
        Dim font_color As String = ""
        Dim x1 As Integer = 0, x2 As Integer = 0, x3 As Integer = 0, x4 As Integer = 0
        Dim y1 As Integer = 0, y2 As Integer = 0, y3 As Integer = 0, y4 As Integer = 0
        Dim count As Integer = 0

        ' The caller passes a Boolean's text form; it is stored as "1" or "0", and the tab-item
        ' filter below compares against '1'.
        If is_tab_item = "True" Then
            is_tab_item = "1"
        Else
            is_tab_item = "0"
        End If
        Select Case operation_flag
            Case "ul"
                type = "1"
            Case "li"
                type = "2"
            Case "切片"
                type = "0"
        End Select
        ' Screen to design conversion: remove the cut control's offset, then divide by the zoom,
        ' e.g. x 250, offset 50 and percent 2 give 100; Integer assignment rounds the quotient.
        x -= Ctl_cut1._x
        y -= Ctl_cut1._y
        x = x / percent
        y = y / percent
        w = w / percent
        h = h / percent
        ' The four corners in order are top-left, top-right, bottom-left and bottom-right of the
        ' stored rectangle.
        x1 = x
        y1 = y
        x2 = x + w
        y2 = y
        x3 = x
        y3 = y + h
        x4 = x + w
        y4 = y + h
        name = ""

        tmp_x = x : tmp_y = y : tmp_w = w : tmp_h = h

        select_div = False 'true img ,false 灰色div 
        is_lock = True
        oldx = x
        oldy = y
        is_bg_out = False
        is_img = False
        url = ""
        area = tmp_w * tmp_h
        ' The estimate always assumes non-bold text at the system default font size.
        count = count_field_len(tmp_w, tmp_h, False, dt_system_set.Rows(0).Item("font_size"))
        ' Finds the container: rows whose rectangle fully covers the new one, highest level first,
        ' keeping one; tab items only match rows of the same tab father and caption, with quotes
        ' doubled for the filter syntax.
        Dim dt_top As DataTable
        If is_tab_item = "1" Then
            dt_top = GetDataTableFromDataTable(1, dt, "is_html_tab_item='1' and is_html_tab_item_father='" & is_html_tab_item_father.Replace("'", "''") & "' and is_html_tab_item_caption='" & is_html_tab_item_caption.Replace("'", "''") & "' and x<=" & tmp_x & " and y<=" & tmp_y & " and x+w>=" & tmp_x + tmp_w & " and y+h>=" & tmp_y + tmp_h & "", "level desc")
        Else
            dt_top = GetDataTableFromDataTable(1, dt, "x<=" & tmp_x & " and y<=" & tmp_y & " and x+w>=" & tmp_x + tmp_w & " and y+h>=" & tmp_y + tmp_h & "", "level desc")
        End If
        ' Example: a box at (10,10,50,50) inside a level 1 row with id 3 at (0,0,200,200) becomes
        ' level 2 with upid 3 and inherits that row's rootid.
        If dt_top.Rows.Count > 0 Then
            level = dt_top.Rows(0).Item("level") + 1
            upid = dt_top.Rows(0).Item("id")
            root_id = dt_top.Rows(0).Item("rootid")
        Else
            ' With no container the region is top level, has parent 0 and starts its id path at a
            ' lone comma.
            level = 1
            upid = 0
            root_id = ","
        End If
        newrow = dt.NewRow
        newrow.Item("type") = type
        newrow.Item("name") = name
        newrow.Item("x") = tmp_x
        newrow.Item("y") = tmp_y
        newrow.Item("w") = tmp_w
        newrow.Item("h") = tmp_h
        newrow.Item("select") = select_div
        newrow.Item("lock") = is_lock
        newrow.Item("oldx") = oldx
        newrow.Item("oldy") = oldy
        newrow.Item("level") = level
        newrow.Item("upid") = upid
        newrow.Item("is_bg_out") = is_bg_out
        newrow.Item("rootid") = root_id
        newrow.Item("is_img") = is_img
        newrow.Item("url") = url
        newrow.Item("url_target") = "_self"
        newrow.Item("word") = word
        newrow.Item("font_size") = font_size
        newrow.Item("font_color") = font_color
        newrow.Item("data_top_num") = 0
        newrow.Item("cut_is_show") = "1"
        newrow.Item("x1") = x1
        newrow.Item("x2") = x2
        newrow.Item("x3") = x3
        newrow.Item("x4") = x4
        newrow.Item("y1") = y1
        newrow.Item("y2") = y2
        newrow.Item("y3") = y3
        newrow.Item("y4") = y4
        newrow.Item("is_out_div") = "1"
        newrow.Item("field_len") = count
        newrow.Item("design_is_visible") = "1"
        newrow.Item("area") = area
        newrow.Item("is_deal") = 0
        newrow.Item("display") = "1"
        newrow.Item("is_html_tab_item") = is_tab_item
        newrow.Item("is_html_tab_item_father") = is_html_tab_item_father
        newrow.Item("is_html_tab_item_caption") = is_html_tab_item_caption
        newrow.Item("is_template_item") = False
        newrow.Item("is_html_tab_captions_position") = "Title Bar on the Top"
        If cut.css_name_model = "id" Then
            newrow.Item("css_name_style") = "ID"
        Else
            newrow.Item("css_name_style") = "CLASS"
        End If
        ' Adding the row makes the auto-increment column assign its id, which the steps below read
        ' back.
        dt.Rows.Add(newrow)
        Dim current_this_id As Integer = newrow.Item("id") '本身id'
        ' rootid is the parent's path plus this id, so ",3," becomes ",3,7," for a new row 7 and a
        ' top-level row 7 gets ",7,".
        root_id = root_id & current_this_id & ","
        ' Rows.Add appends, so the last row is the one just added; name and ctl_name are derived
        ' from its id.
        dt.Rows(dt.Rows.Count - 1).Item("name") = current_this_id
        dt.Rows(dt.Rows.Count - 1).Item("rootid") = root_id
        dt.Rows(dt.Rows.Count - 1).Item("ctl_name") = "ctl_" & current_this_id
        put_operation()
        ' Returns parent id and new id joined by "|", such as "3|7", or "0|7" for a top-level
        ' region.
        Return upid & "|" & current_this_id
    End Function


End Module
