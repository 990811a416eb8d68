' Paints the cut-editing surface: the page image scaled by power.percent and offset by _x/_y, the
' rulers along the top and left edges, guide lines, snap lines, and each cut region with its
' caption and label. Each routine draws straight onto e.Graphics of one paint pass, so the order
' of calls sets what lies on top. A stored image coordinate maps to the screen as value *
' power.percent + _x (or + _y). The routines share this mapping and the mouse state fields p1, p2,
' flag and _find_point.
Imports System.Drawing.Graphics
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    Sub show_cut_detail(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal dr As DataRow, ByVal fill_color As Color)

        ' Overlapping rows are always filled yellow, ignoring fill_color.
        If dr("Overlapping").ToString = "1" Then
            DrawRectangleRectangle_Overlapping(e, dr("name"), dr("x"), dr("y"), dr("w"), dr("h"), Color.Yellow)
        Else
            DrawRectangleRectangle(e, dr("name"), dr("x"), dr("y"), dr("w"), dr("h"), fill_color)
        End If
        ' The selection outline is drawn over the fill, but never while is_dlg is set.
        If dr("select") And Not is_dlg Then
            DrawRectangleRectangle_select(e, dr("name"), dr("x"), dr("y"), dr("w"), dr("h"))
        End If

        '画所要的信息_start
        If dr("lock") Then draw_lock_text(e, dr)

        '说明_start
        Dim word_img As String = ""

        ' The caption is built by overwriting, so the last matching flag wins. With both is_img
        ' and is_button set to "1", the caption is "Button".
        If dr("is_bg_out") = True Then word_img = "Background"
        If dr("is_bg_repert_x") = True Then word_img = "Repeat by x"
        If dr("is_bg_repert_y") = True Then word_img = "Repeat by y"
        If dr("is_img") = True Then word_img = "Image"
        If dr("is_swf_switch").ToString = "1" Then word_img = "FLASH picture switch"
        If dr("is_textbox").ToString = "1" Then word_img = "Textbox"
        If dr("is_hidden").ToString = "1" Then word_img = "Hidden field"
        If dr("is_password").ToString = "1" Then word_img = "Password box"
        If dr("is_textarea").ToString = "1" Then word_img = "Textarea"
        If dr("is_combox").ToString = "1" Then word_img = "Combox"
        If dr("is_checkbox").ToString = "1" Then word_img = "Checkbox"
        If dr("is_radio").ToString = "1" Then word_img = "Radiobox"
        If dr("is_button_img").ToString = "1" Then word_img = "Picture button"
        If dr("is_button").ToString = "1" Then word_img = "Button"

        ' Menu text goes on a new line, but label text is appended with no separator, so "Button"
        ' becomes "ButtonLabel".
        If dr("is_menu").ToString = "1" Then word_img = word_img & vbCrLf & "Drop-down menu"
        If dr("is_label").ToString = "1" Then word_img = word_img & "Label"
        ' These flags overwrite again and discard any menu or label text gathered above.
        If dr("is_data_list").ToString = "1" Then word_img = "Datalist"
        If dr("is_data_repeater").ToString = "1" Then word_img = "DataRepeater"
        If dr("is_scroll").ToString = "1" Then word_img = "Scroll"
        If dr("isVedio").ToString = "1" Then word_img = "Vedio"
        If dr("is_html_tab").ToString = "1" Then word_img = "Slide door"
        If dr("is_pages_content").ToString = "1" Then word_img = "Page content display area"
        If dr("is_pages_num").ToString = "1" Then word_img = "Paging paging display area"

        ' If any one of the six validation flags is "1", the suffix "-js" is added.
        If dr("jsnull").ToString = "1" Or dr("jsdate").ToString = "1" Or dr("jsnumber").ToString = "1" Or dr("jsemail").ToString = "1" Or dr("jsurl").ToString = "1" Or dr("jsbank").ToString = "1" Then word_img = word_img & "-js"

        ' Non-empty word text replaces everything built so far. Text over 10 characters is cut to
        ' its first 10 plus "..", so "Welcome to our site" becomes "Welcome to..".
        If dr("word").ToString <> "" Then
            If dr("word").ToString.Length > 10 Then
                word_img = dr("word").ToString.Substring(0, 10) & ".."
            Else
                word_img = dr("word").ToString
            End If
        End If

        ' Data binding details are appended after the word text, each with a leading space.
        If dr("data_table").ToString <> "" Then word_img = word_img & " Data Table:" & dr("data_table").ToString
        If dr("template_item_field_title").ToString <> "" Then word_img = word_img & " Display field:" & dr("template_item_field_title").ToString
        If dr("template_item_field_id").ToString <> "" Then word_img = word_img & " Association field:" & dr("template_item_field_id").ToString
        If dr("img_field").ToString <> "" Then word_img = word_img & " Image field:" & dr("img_field").ToString


        If dr("is_data_banner").ToString = "1" Then word_img = word_img & "Advertisement"
        ' An include file replaces the whole caption, including any data details.
        If dr("include_file").ToString <> "" Then word_img = "Include" & dr("include_file").ToString
        ' The url is added on its own line, passed through power.subStr with 10.
        If dr("url").ToString <> "" Then word_img = word_img & vbCrLf & power.subStr(dr("url"), 10)

        ' The caption is drawn only when non-empty, using the row's raw x and y.
        If word_img <> "" Then draw_pic_text(e, dr("x"), dr("y"), word_img)
        '画所要的信息_end

        '画标签
        draw_pic_text1(e, dr("x") + 2, dr("y") + 12, power.get_label_type(dr))
    End Sub

    ''' <summary>
    ''' Returns True only when callBackData equals IntPtr.Zero, and False for any other pointer.
    ''' </summary>
    Private Function DrawImageCallback1(ByVal callBackData As IntPtr) As Boolean
        If callBackData.Equals(IntPtr.Zero) Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Sub DrawImageParaRectAttribAbort(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' With no image loaded, both scrollbars are reset to 0 and hidden, and the origin returns
        ' to 40,40. A white area then starts there, clear of the ruler band.
        If pic_image Is Nothing Then
            VScrollBar1.Value = 0
            HScrollBar1.Value = 0
            VScrollBar1.Visible = False
            HScrollBar1.Visible = False
            _x = 40
            _y = 40
            Dim the_rect As New Rectangle(40, 40, PictureBox1.ClientRectangle.Width - 40, PictureBox1.ClientRectangle.Height - 40)
            e.Graphics.FillRectangle(Brushes.White, the_rect)

        Else
            ' The source rectangle always covers the whole image.
            Dim displayRect As New Rectangle(0, 0, pic_image.Width, pic_image.Height)

            ' The target is scaled by power.percent: an 800x600 image at percent 0.5 draws as
            ' 400x300 with its corner at (_x, _y).
            Dim ImageRect As New Rectangle(_x, _y, pic_image.Width * power.percent, _
                                                                        pic_image.Height * power.percent)


            Dim graphicsUnit As GraphicsUnit = graphicsUnit.Pixel
            e.Graphics.DrawImage(pic_image, ImageRect, displayRect, graphicsUnit)

            '绘制边框
            Dim p2 As Pen = New Pen(ColorTranslator.FromHtml("#000000"), 1)
            p2.DashStyle = DashStyle.Solid
            ' The border starts one pixel up and left of the image and is one pixel larger, so it
            ' frames the image just outside its edge.
            Dim d2 As New Rectangle(_x - 1, _y - 1, pic_image.Width * power.percent + 1, pic_image.Height * power.percent + 1)
            e.Graphics.DrawRectangle(p2, d2)
            p2.Dispose()
        End If

    End Sub
    '辅助线
    Public Sub draw_help_line(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Guide lines are drawn only while _show_help_line is set.
        If _show_help_line Then
            Dim p3 As Pen = New Pen(ColorTranslator.FromHtml(power._color_help_line), 1)
            p3.DashStyle = DashStyle.Dash
            Dim f As New System.Drawing.Font("Arial", 6)
            ' While a guide is being placed, a preview follows the mouse point p2, already in
            ' screen coordinates. A direct value of "1" means a vertical line.
            If power.operation_flag = "help_line" Then
                If dr_help_line("direct") = "1" Then
                    e.Graphics.DrawLine(p3, p2.X, 0, p2.X, Me.PictureBox1.Height)
                Else
                    e.Graphics.DrawLine(p3, 0, p2.Y, Me.PictureBox1.Width, p2.Y)
                End If
            End If
            ' Stored guides hold image coordinates in x2/y2 and are mapped to the screen. With x2
            ' 100, percent 2 and _x 40, the line lands at 240.
            For i As Long = 0 To power.dt_help_line.Rows.Count - 1
                If power.dt_help_line.Rows(i)("direct") = "1" Then
                    e.Graphics.DrawLine(p3, power.dt_help_line.Rows(i)("x2") * power.percent + _x, 0, power.dt_help_line.Rows(i)("x2") * power.percent + _x, Me.PictureBox1.Height)
                Else
                    e.Graphics.DrawLine(p3, 0, power.dt_help_line.Rows(i)("y2") * power.percent + _y, Me.PictureBox1.Width, power.dt_help_line.Rows(i)("y2") * power.percent + _y)
                End If
            Next
            p3.Dispose()
            f.Dispose()
        End If
    End Sub

    '标尺
    Public Sub draw_ruler(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim p1 As Pen = New Pen(Color.LightGray, 1)
        Dim f As New System.Drawing.Font("Arial", 6)

        ' Ticks are 10 screen pixels apart from -1000 to 2500, relative to _x/_y. Every 50th pixel
        ' gets a long tick with a label of x / percent, so labels read in image units: at percent
        ' 2, tick 100 is labeled 50.
        For x As Long = -1000 To 2500 Step 10
            If x Mod 50 = 0 Then
                e.Graphics.DrawLine(p1, x + _x, 0, x + _x, 15)
                e.Graphics.DrawString(Int(x / power.percent), f, Brushes.Gray, x + _x, 6)
            Else
                e.Graphics.DrawLine(p1, x + _x, 0, x + _x, 5)
            End If
            If x Mod 50 = 0 Then
                e.Graphics.DrawLine(p1, 0, x + _y, 15, x + _y)
                e.Graphics.DrawString(Int(x / power.percent), f, Brushes.Gray, 6, x + _y)
            Else
                e.Graphics.DrawLine(p1, 0, x + _y, 5, x + _y)
            End If
        Next


        ' While flag is set in slicing, ul, li or select mode, the span between p1 and p2 is
        ' shaded in translucent blue on both rulers. Each branch puts the smaller coordinate
        ' first, so widths and heights stay non-negative whichever way the mouse was dragged.
        If flag And (power.operation_flag = "切片" Or power.operation_flag = "ul" Or power.operation_flag = "li" Or power.operation_flag = "select") Then
            Dim t_b As New SolidBrush(Color.FromArgb(transparency, Color.Blue))
            Dim rect_top As Rectangle
            If Me.p1.X < p2.X Then           '左到右
                rect_top = New Rectangle(Me.p1.X, 0, p2.X - Me.p1.X, 5)
                e.Graphics.FillRectangle(t_b, rect_top)
            Else
                rect_top = New Rectangle(p2.X, 0, Me.p1.X - p2.X, 5)
                e.Graphics.FillRectangle(t_b, rect_top)
            End If

            Dim rect_left As Rectangle
            If Me.p1.Y < p2.Y Then           '上到下
                rect_left = New Rectangle(0, Me.p1.Y, 5, p2.Y - Me.p1.Y)
                e.Graphics.FillRectangle(t_b, rect_left)
            Else
                rect_left = New Rectangle(0, p2.Y, 5, Me.p1.Y - p2.Y)
                e.Graphics.FillRectangle(t_b, rect_left)
            End If
            t_b.Dispose()
        End If
        p1.Dispose()
        f.Dispose()

    End Sub

    '画鼠标
    Public Sub draw_mouse(ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    '辅助线，切图的大小
    Public Sub draw_help_cut_line(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim p3 As Pen = New Pen(Color.Yellow, 1)
        Dim f As New System.Drawing.Font("Arial", 6)
        p3.DashStyle = DashStyle.Dash
        '辅助线
        If power.operation_flag = "切片" Or power.operation_flag = "ul" Or power.operation_flag = "li" Or power.flag_select = "cut_size" _
            Or power.flag_select = "" Then
            ' In slicing, ul and li modes, snap lines are drawn for each axis whose _find flag is
            ' set. Labels show the offset from the origin in screen pixels, not divided by
            ' percent.
            If power.operation_flag = "切片" Or power.operation_flag = "ul" Or power.operation_flag = "li" Then
                If _find_x Then
                    e.Graphics.DrawString("x方向" & _find_point.X - _x, f, Brushes.Red, _find_point.X, 0)
                    e.Graphics.DrawLine(p3, _find_point.X, 0, _find_point.X, Me.PictureBox1.Height)
                End If
                If _find_y Then
                    e.Graphics.DrawString("y方向" & _find_point.Y - _y, f, Brushes.Red, 0, _find_point.Y)
                    e.Graphics.DrawLine(p3, 0, _find_point.Y, Me.PictureBox1.Width, _find_point.Y)
                End If
            End If
            ' The same snap lines are also drawn when power.get_string_char_num returns 2 for
            ' flag_select_id and ','. When both conditions hold, the lines are drawn twice at the
            ' same place.
            If power.get_string_char_num(power.flag_select_id, ","c) = 2 Then
                If _find_x Then
                    e.Graphics.DrawString("x方向" & _find_point.X - _x, f, Brushes.Red, _find_point.X, 0)
                    e.Graphics.DrawLine(p3, _find_point.X, 0, _find_point.X, Me.PictureBox1.Height)
                End If
                If _find_y Then
                    e.Graphics.DrawString("y方向" & _find_point.Y - _y, f, Brushes.Red, 0, _find_point.Y)
                    e.Graphics.DrawLine(p3, 0, _find_point.Y, Me.PictureBox1.Width, _find_point.Y)
                End If
            End If
        End If
        ' The pen and font are disposed whether or not anything was drawn.
        p3.Dispose()
        f.Dispose()
    End Sub


End Class
