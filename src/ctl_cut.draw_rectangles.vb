' Paints the overlay of a zoomable, pannable image view: outlines, translucent fills, corner
' handles and captions for rectangles. It also handles the toolbar items that change zoom, fill
' opacity and the active tool. Most drawing helpers map a model rectangle to the screen as
' coordinate * power.percent plus the pan offsets _x and _y. The _mouse_select, _cut and
' unfilled-overload helpers instead take screen coordinates as given, and two helpers scale
' without adding the offsets. The scroll bars write _x and _y, bl_deal writes power.percent and
' resets the scroll ranges and offsets, and the transparency items write the alpha that fills use;
' each then calls PictureBox1.Refresh so the control repaints with the new state.
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Maps the vertical scroll position to the pan offset _y, which every offset-aware helper adds
    ''' to scaled y values; the offset is the negated position plus a 40-pixel margin.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Near the end of the range the offset is pinned: with Maximum 500, a Value of 460 gives
        ' 510 > 500, so _y becomes -460. Every Value from 451 up gives that same offset, while a
        ' Value of 100 gives _y = -60.
        If VScrollBar1.Value + 50 > VScrollBar1.Maximum Then
            _y = -VScrollBar1.Maximum + 40
            PictureBox1.Refresh()
        Else
            _y = -VScrollBar1.Value + 40
            PictureBox1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Same mapping as the vertical handler, applied to the horizontal pan offset _x, including the
    ''' pin at -Maximum + 40 once Value comes within 50 of Maximum.
    ''' </summary>
    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        If HScrollBar1.Value + 50 > HScrollBar1.Maximum Then
            _x = -HScrollBar1.Maximum + 40
            PictureBox1.Refresh()
        Else
            _x = -HScrollBar1.Value + 40
            PictureBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' _is_in_selected records whether the pointer is over the picture box: False on leave, True on
    ''' enter.
    ''' </summary>
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        _is_in_selected = False
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        _is_in_selected = True
    End Sub
    ''' <summary>
    ''' 处理比例问题
    ''' </summary>
    ''' <remarks></remarks>
    Sub bl_deal()
        ' Applies view_percent as the zoom factor. With no image loaded, power.percent, the scroll
        ' bars and the status text all stay as they were, although callers have already stored the
        ' new view_percent.
        If pic_image Is Nothing Then
            Exit Sub
        End If
        ' old_percent must be saved before percent is overwritten, because the offset correction
        ' below scales by the change between the two factors.
        power.old_percent = power.percent
        ' view_percent is a whole percentage, so 200 becomes a factor of 2 that the scaled helpers
        ' multiply model coordinates by.
        power.percent = view_percent / 100
        stb_bl.Text = view_percent & "%"
        ' A scroll bar is shown only when the scaled image overflows the box. For example, a
        ' 1000-pixel-high image at 200% in a 600-pixel box overflows by 1400, so the bar shows
        ' with Maximum 1480.
        If pic_image.Height * power.percent - PictureBox1.Height <= 0 Then
            VScrollBar1.Visible = False
        Else
            VScrollBar1.Visible = True
            ' With the handlers' pin at -Maximum + 40, the deepest offset is -(overflow + 40). The
            ' image's far edge then lies 40 pixels inside the box, matching the 40-pixel margin
            ' the offset gives at Value 0.
            VScrollBar1.Maximum = pic_image.Height * power.percent - PictureBox1.Height + 80
        End If
        If pic_image.Width * power.percent - PictureBox1.Width <= 0 Then
            HScrollBar1.Visible = False
        Else
            HScrollBar1.Visible = True
            ' Horizontal counterpart of the rule above, using widths and feeding the _x offset.
            HScrollBar1.Maximum = pic_image.Width * power.percent - PictureBox1.Width + 80
        End If
        '系统会总动进行调整
        If power.flag_select_id <> "," Then
            '应该先取出第一个图片对象来进行计算,取出的k1,和后面的k1,k2进行计算
            ''得到差值,并且还要对当前的偏移量进行修改
            Dim dt = power.GetDataTableFromDataTable(power.dt, "id in (" + power.flag_select_id.Substring(1, power.flag_select_id.Length - 2) + ")", "")
            ' power.flag_select_id holds ids wrapped in commas, and a lone "," means nothing is
            ' selected; otherwise the first and last characters are stripped, so ",3,7," becomes
            ' the filter "id in (3,7)". Each offset moves by the first matching row's coordinate
            ' minus the offset, times the change in factor. For x = 200, _x = 40 and a zoom from 1
            ' to 2, _x becomes 40 - 160 = -120. At least one row must match, since Rows(0) is read
            ' without a check.
            _x -= (dt.Rows(0).Item("x") - _x) * (power.percent - power.old_percent)
            ' Same correction on the vertical axis, using the same first row's y.
            _y -= (dt.Rows(0).Item("y") - _y) * (power.percent - power.old_percent)
        End If
        ' Repaints so every helper redraws with the new power.percent and offsets, then gives the
        ' picture box keyboard focus.
        PictureBox1.Refresh()
        PictureBox1.Focus()
    End Sub
#Region "处理透明度部分"

    ''' <summary>
    ''' Each transparency item copies its own caption into stb_tmd and stores its number as the
    ''' alpha passed to Color.FromArgb, so 10 gives fills that are 10/255 opaque. No outline pen
    ''' uses this value, but the corner handles of DrawRectangleRectangle_select1 and
    ''' DrawRectangleRectangle_cut do.
    ''' </summary>
    Private Sub stb_tmd10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd10.Click
        stb_tmd.Text = stb_tmd10.Text
        ' Alpha runs from 0 to 255, so even the largest offered value, 100, leaves fills well
        ' short of full opacity.
        transparency = 10
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd20.Click
        stb_tmd.Text = stb_tmd20.Text
        transparency = 20
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd30.Click
        stb_tmd.Text = stb_tmd30.Text
        transparency = 30
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd40.Click
        stb_tmd.Text = stb_tmd40.Text
        transparency = 40
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd50.Click
        stb_tmd.Text = stb_tmd50.Text
        transparency = 50
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd60.Click
        stb_tmd.Text = stb_tmd60.Text
        transparency = 60
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd70.Click
        stb_tmd.Text = stb_tmd70.Text
        transparency = 70
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd80.Click
        stb_tmd.Text = stb_tmd80.Text
        transparency = 80
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd90.Click
        stb_tmd.Text = stb_tmd90.Text
        transparency = 90
        PictureBox1.Refresh()
    End Sub

    Private Sub stb_tmd100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd100.Click
        stb_tmd.Text = stb_tmd100.Text
        transparency = 100
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Zoom items only set the percentage and defer to bl_deal, which converts it to a factor,
    ''' updates the status text and scroll bars, and repaints.
    ''' </summary>
    Private Sub stb_bl200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl200.Click
        view_percent = 200
        bl_deal()
    End Sub

    Private Sub stb_bl300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl300.Click
        view_percent = 300
        bl_deal()
    End Sub

    Private Sub stb_bl400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl400.Click
        view_percent = 400
        bl_deal()
    End Sub

    Private Sub stb_bl500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl500.Click
        view_percent = 500
        bl_deal()
    End Sub

    Private Sub stb_bl600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl600.Click
        view_percent = 600
        bl_deal()
    End Sub

    Private Sub stb_bl700_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl700.Click
        view_percent = 700
        bl_deal()
    End Sub

    Private Sub stb_bl800_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl800.Click
        view_percent = 800
        bl_deal()
    End Sub

    Private Sub stb_bl900_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl900.Click
        view_percent = 900
        bl_deal()
    End Sub

    Private Sub stb_bl1000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl1000.Click
        view_percent = 1000
        bl_deal()
    End Sub
    ''' <summary>
    ''' The 5, 2 and 1 items give nearly invisible fills; alpha 5 is under 2% of full opacity.
    ''' </summary>
    Private Sub stb_tmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd5.Click
        stb_tmd.Text = stb_tmd5.Text
        transparency = 5
        PictureBox1.Refresh()
    End Sub
    Private Sub stb_tmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd2.Click
        stb_tmd.Text = stb_tmd2.Text
        transparency = 2
        PictureBox1.Refresh()
    End Sub
    Private Sub stb_tmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd1.Click
        stb_tmd.Text = stb_tmd1.Text
        transparency = 1
        PictureBox1.Refresh()
    End Sub
    Private Sub stb_tmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_tmd.Click

    End Sub
#End Region
    ''' <summary>
    ''' 带边缘的调整大小
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="name"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <param name="fill_color"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle_form(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                         ByVal name As String, _
                                         ByVal x As Integer, _
                                         ByVal y As Integer, _
                                         ByVal w As Integer, _
                                         ByVal h As Integer, _
                                         ByVal fill_color As Color)
        ' Draws a model rectangle as a dotted one-pixel blue outline with no fill, placed as
        ' coordinate * power.percent plus the pan offset. At 200% with _x = 40, x = 100 lands at
        ' 240, and fractional products are rounded to whole pixels when the Rectangle is built.
        Dim pen As Drawing.Pen
        Dim font1 As New Font("Arial", 10)
        Dim rectangle_click As New Rectangle((x * power.percent) + _x, (y * power.percent) + _y _
       , w * power.percent, h * power.percent)
        pen = New Drawing.Pen(Color.Blue, 1.0F)
        pen.DashStyle = Drawing.Drawing2D.DashStyle.Dot
        e.Graphics.DrawRectangle(pen, rectangle_click)
        pen.Dispose()
        ' The name is drawn in yellow at the rectangle's scaled, offset top-left corner, and only
        ' while ts_show_word is checked.
        If ts_show_word.Checked = True Then
            e.Graphics.DrawString(name, font1, System.Drawing.Brushes.Yellow, _
            (x * power.percent) + _x, (y * power.percent) + _y)
        End If
        font1.Dispose()

    End Sub
    ''' <summary>
    ''' 内部元素的重叠~!!!
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle_Overlapping(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                               ByVal name As String, _
                                               ByVal x As Integer, _
                                               ByVal y As Integer, _
                                               ByVal w As Integer, _
                                               ByVal h As Integer, _
                                               ByVal fill_color As Color)
        ' Draws a red dashed outline over a fill in fill_color at the current transparency alpha,
        ' using the same scale-and-offset mapping as the other model helpers.
        Dim pen As Drawing.Pen
        Dim font1 As New Font("Arial", 10)
        Dim rectangle_click As New Rectangle((x * power.percent) + _x, (y * power.percent) + _y _
       , w * power.percent, h * power.percent)
        ' While power.is_select_color is True, the shape itself is skipped, yet the caption below
        ' can still be drawn.
        If power.is_select_color = False Then
            pen = New Drawing.Pen(Color.Red, 1.0F)
            pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash

            ' The fill goes down first so the outline is painted over its edge instead of being
            ' covered by it.
            Using brush As New SolidBrush(Color.FromArgb(transparency, fill_color))
                e.Graphics.FillRectangle(brush, rectangle_click)
            End Using
            e.Graphics.DrawRectangle(pen, rectangle_click)
            pen.Dispose()
        End If
        If ts_show_word.Checked = True Then
            e.Graphics.DrawString(name, font1, System.Drawing.Brushes.Yellow, _
            (x * power.percent) + _x, (y * power.percent) + _y)
        End If
        font1.Dispose()
    End Sub
    ''' <summary>
    ''' 在form层建立图形层
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="name"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                       ByVal name As String, _
                                       ByVal x As Integer, _
                                       ByVal y As Integer, _
                                       ByVal w As Integer, _
                                       ByVal h As Integer, _
                                       ByVal fill_color As Color)
        ' Same mapping and is_select_color rule as the overlap helper, but the outline is solid
        ' and coloured instead of red and dashed.
        Dim pen As Drawing.Pen
        Dim font1 As New Font("Arial", 10)
        Dim rectangle_click As New Rectangle((x * power.percent) + _x, (y * power.percent) + _y _
       , w * power.percent, h * power.percent)
        If power.is_select_color = False Then
            ' The outline uses fill_color forced to full alpha, so it stays solid whatever alpha
            ' fill_color carries, while the fill below uses the transparency alpha.
            pen = New Drawing.Pen(Color.FromArgb(255, fill_color), 1.0F)
            Using brush As New SolidBrush(Color.FromArgb(transparency, fill_color))
                e.Graphics.FillRectangle(brush, rectangle_click)
            End Using
            e.Graphics.DrawRectangle(pen, rectangle_click)
            pen.Dispose()
        End If
        If ts_show_word.Checked = True Then

            e.Graphics.DrawString(name, font1, System.Drawing.Brushes.Yellow, _
                  (x * power.percent) + _x, (y * power.percent) + _y)
        End If
        font1.Dispose()

    End Sub
    ''' <summary>
    ''' 绘制框
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="write_flag"></param>
    ''' <param name="borderColor"></param>
    ''' <param name="bgColor"></param>
    ''' <param name="ds"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <param name="fill"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle_mouse_select(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal write_flag As Boolean, _
                                       ByVal borderColor As Color, _
                                       ByVal bgColor As Color, _
                                       ByVal ds As System.Drawing.Drawing2D.DashStyle, _
                                       ByVal x As Integer, ByVal y As Integer, _
                                       ByVal w As Integer, ByVal h As Integer, _
                                       ByVal fill As Boolean)
        ' Takes screen coordinates: unlike the model helpers, the rectangle is neither scaled by
        ' power.percent nor shifted by _x and _y.
        Dim pen As Drawing.Pen
        Dim font1 As New Font("Arial", 10)
        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle(x, y, w, h)
        ' The translucent bgColor fill needs both fill = True and power.is_select_color = False.
        If fill = True And power.is_select_color = False Then
            pen = New Drawing.Pen(borderColor, 1.0F)
            pen.DashStyle = ds
            Using brush As New SolidBrush(Color.FromArgb(transparency, bgColor))
                e.Graphics.FillRectangle(brush, rectangle_click)
            End Using
            pen.Dispose()
        End If
        ' The outline is always drawn, but its style switches with power.is_select_color. Normally
        ' it is a standard dash; otherwise it is a custom pattern of 5 pen widths drawn and 10
        ' skipped, which is 5 pixels on and 10 off with this 1-pixel pen.
        If power.is_select_color = False Then
            Dim pen2 As New Drawing.Pen(borderColor, 1.0F)
            pen2.DashStyle = Drawing.Drawing2D.DashStyle.Dash
            e.Graphics.DrawRectangle(pen2, rectangle_click)
            pen2.Dispose()
        Else
            Dim pen2 As New Drawing.Pen(borderColor, 1.0F)
            Dim dash As Single() = New Single() {5.0F, 10.0F}
            pen2.DashPattern = dash
            pen2.DashStyle = Drawing.Drawing2D.DashStyle.Custom
            e.Graphics.DrawRectangle(pen2, rectangle_click)
            pen2.Dispose()

        End If
        ' Needs both write_flag and ts_show_word; the text is the raw width and height, such as
        ' "120:80".
        If write_flag = True And ts_show_word.Checked = True Then

            e.Graphics.DrawString(w & ":" & h, font1, System.Drawing.Brushes.Yellow, _
                  x * power.percent, y * power.percent)
        End If
        font1.Dispose()
    End Sub
    Public Sub DrawRectangleRectangle(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal write_flag As Boolean, _
                                       ByVal borderColor As Color, _
                                       ByVal bgColor As Color, _
                                       ByVal ds As System.Drawing.Drawing2D.DashStyle, _
                                       ByVal x As Integer, ByVal y As Integer, _
                                       ByVal w As Integer, ByVal h As Integer, _
                                       ByVal fill As Boolean)

        ' Scales position and size by power.percent but adds no pan offset, so at 200% a box at
        ' (10, 20) sized 30 by 40 is drawn at (20, 40) sized 60 by 80 whatever the scroll
        ' position. It ignores power.is_select_color and always draws the outline in the given
        ' dash style.
        Dim pen As New Drawing.Pen(borderColor, 1.0F)
        Dim font1 As New Font("Arial", 10)
        pen.DashStyle = ds
        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle(x * power.percent, y * power.percent, w * power.percent, h * power.percent)
        If fill = True Then
            Using brush As New SolidBrush(Color.FromArgb(transparency, bgColor))
                e.Graphics.FillRectangle(brush, rectangle_click)
            End Using
        End If
        e.Graphics.DrawRectangle(pen, rectangle_click)
        pen.Dispose()
        ' The caption shows the unscaled w and h even though the box itself is drawn scaled.
        If write_flag = True And ts_show_word.Checked = True Then

            e.Graphics.DrawString(w & ":" & h, font1, System.Drawing.Brushes.Yellow, _
                  x * power.percent, y * power.percent)
        End If
        font1.Dispose()

    End Sub
    ''' <summary>
    ''' 在form层建立图形层
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="name"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle_select(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                        ByVal name As String, _
                                        ByVal x As Integer, _
                                        ByVal y As Integer, _
                                        ByVal w As Integer, _
                                        ByVal h As Integer)
        ' Draws a one-pixel outline in a fixed HTML colour around the scaled, offset rectangle,
        ' plus four 4 by 4 corner handles, each filled and outlined in that colour.
        Dim borderColor As Color = ColorTranslator.FromHtml("#00A8FF")
        Dim pen As New Drawing.Pen(borderColor, 1.0F)
        Dim font1 As New Font("Arial", 10)
        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle((x * power.percent) + _x, (y * power.percent) + _y, w * power.percent, h * power.percent)
        e.Graphics.DrawRectangle(pen, rectangle_click)
        ' Each handle's top-left sits 2 pixels up and left of a scaled corner, so the square is
        ' centred on it. For x = 10 and w = 50 at 200% with _x = 40, the right-hand handles start
        ' at 60 * 2 - 2 + 40 = 158.
        Dim rectangle_followerLeftUp As Rectangle = _
           New Rectangle((x * power.percent) - 2 + _x, (y * power.percent) - 2 + _y, 4, 4)
        Dim rectangle_followerrightUp As Rectangle = _
          New Rectangle((((x + w) * power.percent)) - 2 + _x, (y * power.percent) - 2 + _y, 4, 4)
        Dim rectangle_followerLeftDown As Rectangle = _
         New Rectangle((x * power.percent) - 2 + _x, ((y + h) * power.percent) - 2 + _y, 4, 4)
        Dim rectangle_followerrightDown As Rectangle = _
          New Rectangle(((x + w) * power.percent) - 2 + _x, ((y + h) * power.percent) - 2 + _y, 4, 4)
        ' Each handle is filled, then outlined with the same pen, and DrawRectangle on a 4 by 4
        ' rectangle covers 5 pixels per side, so the handles appear 5 pixels across.
        Using brush As New SolidBrush(borderColor)
            e.Graphics.FillRectangle(brush, rectangle_followerLeftUp)
            e.Graphics.DrawRectangle(pen, rectangle_followerLeftUp)
            e.Graphics.FillRectangle(brush, rectangle_followerrightUp)
            e.Graphics.DrawRectangle(pen, rectangle_followerrightUp)
            e.Graphics.FillRectangle(brush, rectangle_followerLeftDown)
            e.Graphics.DrawRectangle(pen, rectangle_followerLeftDown)
            e.Graphics.FillRectangle(brush, rectangle_followerrightDown)
            e.Graphics.DrawRectangle(pen, rectangle_followerrightDown)
        End Using
        pen.Dispose()

        If ts_show_word.Checked = True Then
            e.Graphics.DrawString(name, font1, System.Drawing.Brushes.Yellow, _
            (x * power.percent) + _x, (y * power.percent) + _y)
        End If
        font1.Dispose()

    End Sub
    Public Sub DrawRectangleRectangle_select1(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                        ByVal name As String, _
                                        ByVal x As Integer, _
                                        ByVal y As Integer, _
                                        ByVal w As Integer, _
                                        ByVal h As Integer)


        Dim pen As New Drawing.Pen(Color.DarkBlue, 1.0F)
        Dim font1 As New Font("Arial", 10)
        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle((x * power.percent), (y * power.percent), w * power.percent, h * power.percent)
        ' Scales without the pan offset and subtracts 2 before scaling, so the handle shift grows
        ' with zoom. At 200%, a corner at x = 10 maps to 20 but its handle starts at 16, while the
        ' handle stays 4 pixels wide.
        Dim rectangle_followerLeftUp As Rectangle = _
          New Rectangle((x - 2) * power.percent, (y - 2) * power.percent, 4, 4)
        Dim rectangle_followerrightUp As Rectangle = _
          New Rectangle((x + w - 2) * power.percent, (y - 2) * power.percent, 4, 4)
        Dim rectangle_followerLeftDown As Rectangle = _
         New Rectangle((x - 2) * power.percent, (y + h - 2) * power.percent, 4, 4)
        Dim rectangle_followerrightDown As Rectangle = _
          New Rectangle((x + w - 2) * power.percent, (y + h - 2) * power.percent, 4, 4)

        ' Only the handles are filled, in blue at the current transparency alpha, so a low
        ' transparency setting makes them faint.
        Using brush As New SolidBrush(Color.FromArgb(transparency, Color.Blue))
            e.Graphics.FillRectangle(brush, rectangle_followerLeftUp)
            e.Graphics.FillRectangle(brush, rectangle_followerrightUp)
            e.Graphics.FillRectangle(brush, rectangle_followerLeftDown)
            e.Graphics.FillRectangle(brush, rectangle_followerrightDown)
        End Using

        ' The caption joins the name and the unscaled size, such as "A--30:40".
        If ts_show_word.Checked = True Then
            e.Graphics.DrawString((name & "--" & w & ":" & h), font1, System.Drawing.Brushes.Yellow, _
                  x * power.percent, y * power.percent)
        End If
        pen.Dispose()
        font1.Dispose()

    End Sub


    Public Sub DrawRectangleRectangle_cut(ByVal e As System.Windows.Forms.PaintEventArgs, _
                                           ByVal borderColor As Color, _
                                           ByVal bgColor As Color, _
                                           ByVal title As String, _
                                           ByVal x As Integer, ByVal y As Integer, _
                                       ByVal w As Integer, ByVal h As Integer, ByVal border4area As Boolean)
        ' Works in screen coordinates with no scaling or offset: a dashed outline in borderColor
        ' over a translucent bgColor fill. Unlike most helpers, it draws these regardless of
        ' power.is_select_color.
        Dim pen As New Drawing.Pen(borderColor, 1.0F)
        pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        Dim font1 As New Font("Arial", 10)
        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle(x, y, w, h)
        Using brush As New SolidBrush(Color.FromArgb(transparency, bgColor))
            e.Graphics.FillRectangle(brush, rectangle_click)
        End Using
        e.Graphics.DrawRectangle(pen, rectangle_click)
        pen.Dispose()
        ' border4area adds four 4 by 4 handles centred on the corners, filled with borderColor at
        ' the transparency alpha; for x = 100 and w = 50, the right-hand handles start at 148.
        If border4area = True Then
            Dim rectangle_followerLeftUp As Rectangle = _
               New Rectangle(x - 2, y - 2, 4, 4)
            Dim rectangle_followerrightUp As Rectangle = _
              New Rectangle((x + w) - 2, y - 2, 4, 4)
            Dim rectangle_followerLeftDown As Rectangle = _
             New Rectangle(x - 2, (y + h) - 2, 4, 4)
            Dim rectangle_followerrightDown As Rectangle = _
             New Rectangle((x + w) - 2, (y + h) - 2, 4, 4)
            Using brush As New SolidBrush(Color.FromArgb(transparency, borderColor))
                e.Graphics.FillRectangle(brush, rectangle_followerLeftUp)
                e.Graphics.FillRectangle(brush, rectangle_followerrightUp)
                e.Graphics.FillRectangle(brush, rectangle_followerLeftDown)
                e.Graphics.FillRectangle(brush, rectangle_followerrightDown)
            End Using
        End If
        ' The caption is the title, two spaces, then the raw width and height, drawn at the box's
        ' top-left corner.
        If ts_show_word.Checked = True Then
            e.Graphics.DrawString(title & "  " & w & ":" & h, font1, System.Drawing.Brushes.Yellow, _
                x, y)
        End If
        font1.Dispose()
    End Sub
    Public Sub draw_lock_text(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal dr As DataRow)

        ' Everything here is text, so nothing is drawn while ts_show_word is unchecked.
        If ts_show_word.Checked = False Then
            Exit Sub
        End If
        ' dr needs lock, x and y columns. A locked row gets a small blue "Lock" tag 12 pixels
        ' right and 13 down from its scaled, offset corner; for example, x = 10 at 200% with _x =
        ' 40 puts it at 72.
        If dr("lock") = True Then
            Dim font1 As New Font("Arial", 7)
            e.Graphics.DrawString("Lock", font1, System.Drawing.Brushes.Blue, dr("x") * power.percent + 12 + _x, dr("y") * power.percent + 13 + _y)
            font1.Dispose()
        End If

    End Sub
    Public Sub draw_pic_text(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal x As Integer, ByVal y As Integer, ByVal text As String)
        ' Like the lock tag, this text is suppressed entirely while ts_show_word is unchecked.
        If ts_show_word.Checked = False Then
            Exit Sub
        End If
        Dim pen As New Drawing.Pen(Color.DarkGreen, 1.0F)
        Dim font1 As New Font("黑体", 8)
        ' Text starts 20 pixels right and 2 down from the scaled, offset point, in a smaller
        ' 8-point font than the rectangle captions.
        e.Graphics.DrawString(text, font1, System.Drawing.Brushes.Yellow, x * power.percent + 20 + _x, y * power.percent + 2 + _y)
        pen.Dispose()
        font1.Dispose()
    End Sub
    Public Sub draw_pic_text1(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal x As Integer, ByVal y As Integer, ByVal text As String)
        If ts_show_word.Checked = False Then
            Exit Sub
        End If
        Dim pen As New Drawing.Pen(Color.DarkGreen, 1.0F)
        Dim font1 As New Font("黑体", 8)
        ' Differs from draw_pic_text only by dropping the 20-pixel horizontal shift, so the text
        ' starts at the scaled x plus _x.
        e.Graphics.DrawString(text, font1, System.Drawing.Brushes.Yellow, x * power.percent + _x, y * power.percent + 2 + _y)
        pen.Dispose()
        font1.Dispose()
    End Sub

    ''' <param name="e"></param>
    ''' <param name="write_flag">是否绘制文字</param>
    ''' <param name="borderColor">边框颜色</param>
    ''' <param name="bgColor">填充颜色</param>
    ''' <param name="ds">边框的类型</param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="w"></param>
    ''' <param name="h"></param>
    ''' <remarks></remarks>
    Public Sub DrawRectangleRectangle(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal write_flag As Boolean, _
                                       ByVal borderColor As Color, _
                                       ByVal bgColor As Color, _
                                       ByVal ds As System.Drawing.Drawing2D.DashStyle, _
                                       ByVal x As Integer, ByVal y As Integer, _
                                       ByVal w As Integer, ByVal h As Integer)

        ' Screen-space variant with no scaling, offset or fill flag. Fill and outline are both
        ' drawn unless power.is_select_color is True, and the w:h caption sits at the raw x, y.
        Dim font1 As New Font("Arial", 10)

        ' GDI+解析度有关
        Dim rectangle_click As New Rectangle(x, y, w, h)
        If power.is_select_color = False Then
            Dim pen As New Drawing.Pen(borderColor, 1.0F)
            pen.DashStyle = ds

            Using brush As New SolidBrush(Color.FromArgb(transparency, bgColor))
                e.Graphics.FillRectangle(brush, rectangle_click)
            End Using
            e.Graphics.DrawRectangle(pen, rectangle_click)
            pen.Dispose()
        End If
        If write_flag = True And ts_show_word.Checked = True Then

            e.Graphics.DrawString(w & ":" & h, font1, System.Drawing.Brushes.Yellow, _
                  x, y)
        End If
        font1.Dispose()

    End Sub
    ''' <summary>
    ''' The small zoom items work like the large ones. At 2% the factor is 0.02, so a 1000-pixel
    ''' image shrinks to 20 pixels and both scroll bars hide unless the box is under 20 pixels
    ''' across.
    ''' </summary>
    Private Sub stb_bl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl2.Click
        view_percent = 2
        bl_deal()
    End Sub

    Private Sub stb_bl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl10.Click
        view_percent = 10
        bl_deal()
    End Sub

    Private Sub stb_bl20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl20.Click
        view_percent = 20
        bl_deal()
    End Sub

    Private Sub stb_bl30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl30.Click
        view_percent = 30
        bl_deal()
    End Sub

    Private Sub stb_bl40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl40.Click
        view_percent = 40
        bl_deal()
    End Sub

    Private Sub stb_bl50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl50.Click
        ' This item also copies its caption into stb_bl, but bl_deal overwrites that text with
        ' view_percent & "%" whenever an image is loaded, so the copy only remains when pic_image
        ' is Nothing.
        stb_bl.Text = stb_bl50.Text
        view_percent = 50
        bl_deal()
    End Sub

    Private Sub stb_bl60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl60.Click
        view_percent = 60
        bl_deal()
    End Sub

    Private Sub stb_bl70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl70.Click
        view_percent = 70
        bl_deal()
    End Sub

    Private Sub stb_bl80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl80.Click
        view_percent = 80
        bl_deal()
    End Sub

    Private Sub stb_bl90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl90.Click
        ' Same caption copy as the 50% item, with the same overwrite by bl_deal.
        stb_bl.Text = stb_bl90.Text
        view_percent = 90
        bl_deal()
    End Sub

    Private Sub stb_bl100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl100.Click
        view_percent = 100
        bl_deal()
    End Sub

    Private Sub stb_bl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stb_bl5.Click
        view_percent = 5
        bl_deal()
    End Sub

    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Select tool: stores "select" in power.operation_flag, unchecks the other four tool buttons
    ''' and restores the default cursor.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_select.Click
        power.operation_flag = "select"
        tsb_move.Checked = False
        tsb_div.Checked = False
        tsb_ul.Checked = False
        tsb_li.Checked = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Same pattern as the select tool, but it stores 切片 as the operation flag, unchecks tsb_select
    ''' instead of tsb_div, and shows a cross cursor.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_div.Click
        power.operation_flag = "切片"
        tsb_select.Checked = False
        tsb_move.Checked = False
        tsb_ul.Checked = False
        tsb_li.Checked = False
        Me.Cursor = Cursors.Cross
    End Sub


End Class
