' Generates page-code fragments and detects drawn regions in bitmaps for a cutting tool, sharing
' output state through the `power` module. `create_control_init_value` reads the target extension
' from `power.dt_system_set` and builds a PHP block that loads each control's request value into a
' variable. `create_js` appends client-side validation blocks for one control row to `power.js`,
' and adds a script include to `power.js_file` the first time any validator is written. `autoDraw`
' converts a bitmap into a table of per-pixel brightness sums and cuts it into bounding boxes of
' non-white pixels. It scans row bands first and falls back to column bands only when no row band
' was found, reporting each box through `power.add` in coordinates offset by the caller's origin.
Imports CoolCode
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing.Drawing2D
Imports System.Math
Imports SimplePsd
Imports QuantizationEx.ImageQuantization
Imports QuantizationEx.Classes
Partial Public Module cut
    '控件声明
    Public Function create_control_init_value(ByVal dt As DataTable, ByVal div_name As String) As Object
        ' Builds the text by appending to `result` row by row, and returns it as Object even
        ' though the value is always a String.
        Dim dr3 As DataRow
        Dim ctl_name As String
        Dim l As Integer = 0
        Dim result As String = ""
        Dim current_ext As Object
        Dim j As Integer = 0
        ' `j` is 0, so every row of `dt` is visited, and an empty table yields an empty string.
        For l = j To dt.Rows.Count - 1
            ' The extension is re-read from the first system-settings row on each iteration, so
            ' all rows share one target language; only the PHP branch produces output.
            current_ext = power.dt_system_set.Rows(0).Item("file_ext")
            If (current_ext = ".html" OrElse current_ext = ".htm") Then
            ElseIf (current_ext = ".asp" OrElse current_ext = ".asp(Include)") Then
            ElseIf (current_ext = ".aspx" OrElse current_ext = ".ascx") Then
            ElseIf (current_ext = ".php" OrElse current_ext = ".php(Include)") Then
                dr3 = dt.Rows(l)
                ' A row gets a variable only if at least one of these control-type flags holds the
                ' string "1"; the flags are compared as text, so values such as "True" do not
                ' match.
                If (dr3.Item("is_textbox").ToString = "1" Or dr3.Item("is_textarea").ToString = "1" Or dr3.Item("is_label").ToString = "1" Or dr3.Item("is_combox").ToString = "1" Or dr3.Item("is_radio").ToString = "1" Or dr3.Item("is_data_list").ToString = "1" Or dr3.Item("is_button_img").ToString = "1" Or dr3.Item("is_checkbox").ToString = "1" Or dr3.Item("is_data_repeater").ToString = "1" Or dr3.Item("is_password").ToString = "1" Or dr3.Item("is_hidden").ToString = "1") Then
                    ctl_name = dr3.Item("ctl_name")
                    ' Each control becomes one PHP line that takes `$_REQUEST` when the key is set
                    ' and an empty string otherwise, for example control `name` gives
                    ' `if(isset($_REQUEST['name'])) {$name=$_REQUEST['name'];}else{$name="";}`.
                    result = result & "if(isset($_REQUEST['" & ctl_name & "'])) {$" & ctl_name & "=$_REQUEST['" & ctl_name & "'];}else{" & "$" & ctl_name & "=" & """"";}" & power.NL
                End If
            ElseIf (current_ext = ".jsp" OrElse current_ext = ".jsp(Include)") Then

            End If
        Next
        ' The PHP open/close tags are added only when at least one line was produced, so non-PHP
        ' targets or rows with no flagged controls return "".
        If result <> "" Then
            result = power.NL & "<?php " & " //申明控件变量" & power.NL & result & "?>" & power.NL
        End If
        Return result
    End Function
    ''' <summary>
    ''' Appends validation code for the single control row `a` to the shared `power.js` buffer, so
    ''' the caller must collect and wrap these blocks across all controls; `dt`, `_space_level` and
    ''' `div_name` are not read here.
    ''' </summary>
    Public Sub create_js(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow)
        Dim ctl_name As String = a.Item("ctl_name")
        Dim NoError As Boolean = False
        Dim js_condition As String = ""
        If a.Item("js_condition").ToString <> "" Then
            ' Each non-blank line of `js_condition` is one guard clause made of a leading
            ' connector character, a control name, then a "不…" or "为…" part.
            Dim arr() As String = a.Item("js_condition").ToString.Split(power.NL)
            For i As Integer = 0 To arr.Length - 1
                If arr(i).Trim <> "" Then
                    Dim current_condition As String = arr(i).Trim
                    ' Only "或" as the first character means OR; any other first character, such as
                    ' "与", becomes AND.
                    Dim current_and_or As String = current_condition.Substring(0, 1)
                    Dim current_ctl_name As String = ""
                    Dim current_ctl_value As String = ""
                    ' "不" is looked for before "为", so a line like "与age不为空" splits into name
                    ' "age" and value "不为空"; a line containing neither character makes `Substring`
                    ' throw because `IndexOf` returns -1.
                    If current_condition.IndexOf("不") <> -1 Then
                        current_ctl_name = current_condition.Substring(1, current_condition.IndexOf("不") - 1)
                        current_ctl_value = current_condition.Substring(current_condition.IndexOf("不"))
                    Else
                        current_ctl_name = current_condition.Substring(1, current_condition.IndexOf("为") - 1)
                        current_ctl_value = current_condition.Substring(current_condition.IndexOf("为"))
                    End If

                    If current_and_or = "或" Then
                        current_and_or = " || "
                    Else
                        current_and_or = " && "
                    End If
                    ' `$$("x")` is the element lookup used by the generated script, so the clause
                    ' tests that element's current value.
                    current_ctl_name = "$$(""" & current_ctl_name & """).value"
                    ' Only the exact value "为空" produces an empty test; every other value,
                    ' including "不为空", produces a non-empty test.
                    If current_ctl_value = "为空" Then
                        current_ctl_value = "=='' "
                    Else
                        current_ctl_value = "!='' "
                    End If
                    ' The first clause gets no connector. For example, "与name为空" followed by
                    ' "或age不为空" gives `$$("name").value=='' || $$("age").value!=''`.
                    If js_condition = "" Then
                        js_condition = js_condition & current_ctl_name & current_ctl_value
                    Else
                        js_condition = js_condition & current_and_or & current_ctl_name & current_ctl_value
                    End If

                End If
            Next
        End If
        ' The joined guard is parenthesised and followed by `&&`, so each validator below fires
        ' only when the guard holds; with no guard the checks run unconditionally.
        If js_condition <> "" Then
            js_condition = " (" & js_condition & ") && "
        End If

        ' Each enabled flag adds an independent `if` block that alerts with the control caption,
        ' focuses the field and returns false, so the first failing check stops the surrounding
        ' JavaScript function.
        If (a.Item("jsnull").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value==""""){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "不能为空！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If
        ' The format checks skip empty values, so an optional field passes when blank and only the
        ' `jsnull` check rejects emptiness.
        If (a.Item("jsnumber").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value!="""" && !isInteger($$(""" & ctl_name & """).value)){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "只能输入整数，整数格式不正确！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If
        If (a.Item("jsdate").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value!="""" && !isDateTime($$(""" & ctl_name & """).value)){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "只能输入日期，日期格式不正确！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If
        If (a.Item("jsemail").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value!="""" && !ismail($$(""" & ctl_name & """).value)){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "只能输入日期，日期格式不正确！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If
        If (a.Item("jsurl").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value!="""" && !IsURL($$(""" & ctl_name & """).value)){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "只能输入日期，日期格式不正确！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If
        If (a.Item("jsbank").ToString = "1") Then
            power.js = power.js & "     if(" & js_condition & "$$(""" & ctl_name & """).value!="""" && !isBank($$(""" & ctl_name & """).value)){" & power.NL
            power.js = power.js & "          alert('" & a.Item("control_caption") & "只能输入日期，日期格式不正确！');" & power.NL
            power.js = power.js & "          $$(""" & ctl_name & """).focus();" & power.NL
            power.js = power.js & "         return false;" & power.NL
            power.js = power.js & "     }" & power.NL
            NoError = True
        End If

        ' `NoError` records that at least one validator was written; the `IndexOf` test keeps the
        ' include from being added twice when several controls call this method.
        If (NoError) And power.js_file.IndexOf("gl_function.js") = -1 Then
            power.js_file = power.js_file & "<script type=""text/javascript"" src=" & """" & power.all_path_is_absolute & "js/gl_function.js""></script>" & power.NL
        End If

    End Sub
    ''' <summary>
    ''' Finds boxes of non-white pixels in `bmp` and registers each with `power.add`, offset by
    ''' `old_x`/`old_y` plus the `_x`/`_y` of `Ctl_cut1`, so the boxes land in the caller's
    ''' coordinate space.
    ''' </summary>
    Public Sub autoDraw(ByVal Ctl_cut1 As ctl_cut, ByVal bmp As System.Drawing.Bitmap, ByVal old_x As Integer, ByVal old_y As Integer)
        Dim t1 As System.DateTime
        Dim t2 As System.DateTime
        Dim TS As System.TimeSpan
        Dim Rect As Rectangle
        Dim BmpData As System.Drawing.Imaging.BitmapData
        Dim iFirstPtr As IntPtr
        Dim iPtrLength As Integer
        Dim iCurrBit As Integer
        Dim i As Integer
        Dim iLeftEdge As Integer
        Dim iRightEdge As Integer
        Dim iTopEdge As Integer
        Dim iBottomEdge As Integer
        Dim Red As Short
        Dim Green As Short
        Dim Blue As Short
        ' The left edge starts at the bitmap width so that the first non-white column found is
        ' always smaller; the right and bottom edges start at 0 for the same reason.
        iLeftEdge = bmp.Width
        iRightEdge = 0
        iBottomEdge = 0
        iTopEdge = 0
        Rect = New Rectangle(0, 0, bmp.Width, bmp.Height)

        ' Locking as 24bpp makes every pixel three bytes whatever the source format, which the
        ' step-3 loop below relies on.
        BmpData = bmp.LockBits(Rect, System.Drawing.Imaging.ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)

        '1.将位图信息复制到内存   
        iFirstPtr = BmpData.Scan0
        ' `Stride` includes row padding, so the copied length covers whole padded rows; `Abs`
        ' guards against a negative stride for bottom-up layouts.
        iPtrLength = Math.Abs(BmpData.Stride) * bmp.Height()
        Dim bytFin(iPtrLength - 1) As Byte
        System.Runtime.InteropServices.Marshal.Copy(iFirstPtr, bytFin, 0, iPtrLength)

        iCurrBit = 0
        Dim tbl As New DataTable

        ' One Int16 column per pixel column; `tbl` ends up as a height-by-width grid of brightness
        ' sums.
        For j As Integer = 0 To BmpData.Width - 1
            Dim pic_col As New DataColumn
            pic_col.ColumnName = "pic_col_" & j
            pic_col.DataType = System.Type.GetType("System.Int16")
            pic_col.DefaultValue = 255
            tbl.Columns.Add(pic_col)
        Next

        i = 0
        t1 = Now()

        For j As Integer = 0 To BmpData.Height - 1
            i = 0
            Dim newrow As DataRow = tbl.NewRow
            ' Walks the three bytes of each pixel; the channel order in memory does not matter
            ' here because only their sum is kept.
            For x As Integer = 0 To BmpData.Width * 3 - 1 Step 3
                Red = bytFin(iCurrBit)
                Green = bytFin(iCurrBit + 1)
                Blue = bytFin(iCurrBit + 2)

                ' The sum runs from 0 to 765, and 765 means pure white (255 in all three
                ' channels), so every test below treats any value under 765 as ink.
                newrow.Item(i) = Red + Green + Blue
                i = i + 1

                iCurrBit = iCurrBit + 3
            Next
            tbl.Rows.Add(newrow)
            ' Skips the padding bytes at the end of each scan line so that `iCurrBit` starts the
            ' next row on its first pixel.
            iCurrBit = iCurrBit + (BmpData.Stride - BmpData.Width * 3)
        Next
        bmp.UnlockBits(BmpData)


        Dim NoBlakImgFlag As Boolean = False
        Dim NewBlackBeginFlag As Boolean = False
        Dim line_haveblack As Boolean = False
        Dim have_new_cutline As Boolean = False
        ' First pass: scans row by row and grows a bounding box while consecutive rows contain
        ' ink, closing a band at the first all-white row.
        For j As Integer = 0 To tbl.Rows.Count - 1
            line_haveblack = False
            For k As Integer = 0 To tbl.Columns.Count - 1
                If tbl.Rows.Item(j).Item(k) < 765 Then
                    line_haveblack = True
                End If

                ' The first ink pixel of a new band resets the left and top edges to that pixel,
                ' so each band's box starts fresh rather than including earlier bands.
                If tbl.Rows.Item(j).Item(k) < 765 AndAlso Not NewBlackBeginFlag Then
                    iLeftEdge = k
                    iTopEdge = j
                    NewBlackBeginFlag = True
                End If
                If (tbl.Rows.Item(j).Item(k) < 765 And k < iLeftEdge) Then
                    iLeftEdge = k
                End If

                If (tbl.Rows.Item(j).Item(k) < 765 And k > iRightEdge) Then
                    iRightEdge = k
                End If
                If (tbl.Rows.Item(j).Item(k) < 765 And j < iTopEdge) Then
                    iTopEdge = j
                End If

                If (tbl.Rows.Item(j).Item(k) < 765 And j > iBottomEdge) Then
                    iBottomEdge = j
                End If
            Next

            ' VB's And binds tighter than Or: a band closes either on a blank row after ink has
            ' started, or on the last row when it still holds ink.
            If (line_haveblack = False) And NewBlackBeginFlag Or (line_haveblack = True And j = tbl.Rows.Count - 1) Then
                ' The band is kept only if it is smaller than the whole bitmap in at least one
                ' dimension and wider and taller than one pixel. For example, in a 100×50 image
                ' with ink only in rows 5–9 across columns 10–29, row 10 emits a 20×5 box at
                ' (10,5).
                If (NoBlakImgFlag = False And (iRightEdge + 1 - iLeftEdge <> bmp.Width Or iBottomEdge + 1 - iTopEdge <> bmp.Height) And (iRightEdge + 1 - iLeftEdge > 1) And (iBottomEdge + 1 - iTopEdge > 1)) Then
                    power.add(Ctl_cut1, iLeftEdge + old_x + Ctl_cut1._x, iTopEdge + old_y + Ctl_cut1._y, iRightEdge + 1 - iLeftEdge, iBottomEdge + 1 - iTopEdge, False, "", "")
                    have_new_cutline = True
                    ' Only horizontal state is reset here; the top edge is reset by the next
                    ' band's first ink pixel, and the bottom edge keeps growing because later rows
                    ' have larger indices.
                    iLeftEdge = bmp.Width
                    iRightEdge = 0
                    NewBlackBeginFlag = False
                    NoBlakImgFlag = False
                End If
            End If
        Next

        '第一个黑点X坐标 
        iLeftEdge = bmp.Width
        ' 最后一个黑点X坐标 
        iRightEdge = 0
        ' 第一个黑点Y坐标 
        iTopEdge = 0
        ' 最后一个黑点Y坐标 
        iBottomEdge = 0

        NewBlackBeginFlag = False
        Dim yiyang As Integer = 0
        Dim isXYvalueNol As Boolean = False
        ' Second pass: runs only when no row band was emitted, for example when ink reaches the
        ' full height, and splits the image column by column instead.
        If Not have_new_cutline Then
            For k As Integer = 0 To tbl.Columns.Count - 1
                line_haveblack = False
                For j As Integer = 0 To tbl.Rows.Count - 1
                    If tbl.Rows.Item(j).Item(k) < 765 Then
                        line_haveblack = True
                    End If

                    ' `yiyang` marks the column where the current piece of ink began and is used
                    ' later to measure that piece's width.
                    If tbl.Rows.Item(j).Item(k) < 765 AndAlso Not NewBlackBeginFlag Then
                        iLeftEdge = k
                        iTopEdge = j
                        yiyang = iLeftEdge
                        NewBlackBeginFlag = True
                    End If
                    If (tbl.Rows.Item(j).Item(k) < 765 And k <= iLeftEdge) Then
                        iLeftEdge = k
                    End If

                    If (tbl.Rows.Item(j).Item(k) < 765 And k >= iRightEdge) Then
                        iRightEdge = k
                    End If
                    If (tbl.Rows.Item(j).Item(k) < 765 And j < iTopEdge) Then
                        iTopEdge = j
                    End If

                    If (tbl.Rows.Item(j).Item(k) < 765 And j > iBottomEdge) Then
                        iBottomEdge = j
                    End If

                    ' After a gap is merged (see below), the next ink pixel moves `yiyang` to the
                    ' new piece, so narrow neighbouring pieces can chain into one box.
                    If (isXYvalueNol And tbl.Rows.Item(j).Item(k) < 765) Then
                        yiyang = k
                        isXYvalueNol = False
                    End If
                Next
                ' Same closing rule as the row pass but over columns: a blank column after ink, or
                ' the last column while it holds ink.
                If (line_haveblack = False) And NewBlackBeginFlag Or (line_haveblack = True And k = tbl.Columns.Count - 1) Then
                    If k = tbl.Columns.Count - 1 Then
                        ' At the last column the box needs the same checks as in the row pass (not
                        ' the full bitmap, width and height both above 1) before it is emitted.
                        If ((Not (iRightEdge + 1 - iLeftEdge = bmp.Width)) Or (Not (iBottomEdge + 1 - iTopEdge = bmp.Height))) And iRightEdge + 1 - iLeftEdge > 1 And iBottomEdge + 1 - iTopEdge > 1 Then
                            power.add(Ctl_cut1, iLeftEdge + old_x + Ctl_cut1._x, iTopEdge + old_y + Ctl_cut1._y, iRightEdge + 1 - iLeftEdge, iBottomEdge + 1 - iTopEdge, False, "", "")
                            have_new_cutline = True
                            iLeftEdge = bmp.Width
                            iRightEdge = 0
                            iTopEdge = 0
                            iBottomEdge = 0
                            NewBlackBeginFlag = False
                            NoBlakImgFlag = False
                        End If
                    Else
                        Dim current_width As Integer = iRightEdge + 1 - iLeftEdge
                        Dim current_height As Integer = iBottomEdge + 1 - iTopEdge

                        ' `next_left` is the width of the latest ink piece and
                        ' `next_left_distance` is the blank gap since the right edge. For example,
                        ' `yiyang`=20 and `iRightEdge`=27 at blank column 28 give a width of 8 and
                        ' a gap of 1.
                        Dim next_left As Integer = iRightEdge + 1 - yiyang
                        Dim next_left_distance As Integer = k - iRightEdge
                        ' A narrow piece (under 15 columns) followed by a short gap (under 10
                        ' columns) is kept open so that it merges with the next piece. With right
                        ' edge 27, the gap reaches 10 at column 37 and the box is then emitted.
                        If next_left < 15 And next_left_distance < 10 Then
                            isXYvalueNol = True
                        Else
                            isXYvalueNol = False
                        End If
                        ' `Continue For` leaves the box state intact, so the next ink columns
                        ' extend the same box.
                        If isXYvalueNol Then
                            Continue For
                        End If

                        ' Mid-image boxes are checked only against the full bitmap size, without
                        ' the more-than-one-pixel rule used at the last column.
                        If ((Not (current_width = bmp.Width)) Or (Not (current_height = bmp.Height))) Then
                            power.add(Ctl_cut1, iLeftEdge + old_x + Ctl_cut1._x, iTopEdge + old_y + Ctl_cut1._y, iRightEdge + 1 - iLeftEdge, iBottomEdge + 1 - iTopEdge, False, "", "")
                            have_new_cutline = True

                            iLeftEdge = bmp.Width
                            iRightEdge = 0
                            iTopEdge = 0
                            iBottomEdge = 0
                            NewBlackBeginFlag = False
                            NoBlakImgFlag = False
                            isXYvalueNol = False
                        End If
                    End If
                End If
            Next
        End If


        ' The time span since `t1` is computed at the end but not returned or stored outside this
        ' method.
        t2 = Now()
        TS = t2.Subtract(t1)
    End Sub


End Module
