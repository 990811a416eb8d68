' Holds the designer half of a Windows Forms user control: its Dispose override, the menu, text
' box and button items it declares WithEvents, and the public fields and events that other code
' reads, sets or subscribes to. The fields keep mouse points, split step values, match-search
' flags and display toggles. The constructor does nothing beyond calling InitializeComponent.
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports UnRARNET
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base control is still disposed even if disposing the
        ' component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, when disposing is
            ' True; when called from a finalizer, the container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Ten menu items share the tsm_tmd_ prefix and differ only by a numeric suffix, running from
    ''' 70 down to 1.
    ''' </summary>
    Friend WithEvents tsm_tmd_70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsb_pic_file As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

    Dim flag As Boolean
    Public p1 As Point 'DesignSpace有按下鼠标时候的坐标
    Public p2 As Point
    Public now_p As Point '当前的坐标 

    ''' <summary>
    ''' Both split values start at 40, and because they are Public fields, callers can change them
    ''' directly with no range check.
    ''' </summary>
    Public _x As Integer = 40  '横向分割的值
    Public _y As Integer = 40 '纵向分割的值

    ''' <summary>
    ''' These two fields have no initializer, so each starts at 0.
    ''' </summary>
    Public _old_x As Integer
    Public _old_y As Integer
    Public pic_image As Image

    Public _find_point As Rectangle
    '裁剪图有更改的时候，同时更改frm的prop列表
    Public Event _update_panel_property As _update_panel_propertyEventHandler
    '更新工具条的背景位置
    Public Event _update_cut_size As _update_cut_sizeEventHandler
    '更新工具条的背景位置
    Public Event _update_cut_move As _update_cut_moveEventHandler
    '导入图片
    Public Event _import_pic As _import_picEventHandler
    '新生成了切片
    Public Event _add_cut As _add_cutEventHandler
    '选择了子分割块事件
    Public Event _select_cut As _select_cutEventHandler
    '删除了子分割块事件
    Public Event _del_cut As _del_cutEventHandler
    '下面2个变量是用来判断是否找到匹配点的
    Public _find_x As Boolean = False
    Public _find_y As Boolean = False
    ''' <summary>
    ''' Both direction fields start at 1, while the Boolean search flags next to them start False.
    ''' </summary>
    Public _find_direct_x As Integer = 1
    Public _find_direct_y As Integer = 1
    '显示切片是不是
    Public _is_show_cut As Boolean = True
    '显示与其它模板关联的 背景
    Public _is_show_cut_bg As Boolean = False
    '显示与其它模板关联的 图片
    Public _is_show_cut_img As Boolean = False
    '显示与其它模板关联的栏目
    Public _is_show_cut_data_table As Boolean = False
    '显示与其它模板关联的控件
    Public _is_show_cut_control As Boolean = False
    '显示与其它模板关联的字段
    Public _is_show_cut_field As Boolean = False
    Public _is_show_tab_item As Boolean = False
    ''' <summary>
    ''' These String fields start empty rather than Nothing, so comparing them needs no null check.
    ''' </summary>
    Public _is_html_tab_item_caption As String = ""
    Public _is_html_tab_item_father As String = ""

    '显示辅助线
    Private _show_help_line As Boolean
    '和vb的模板相关的cut编辑
    Public _file_name As Boolean = False
    '添加与一个栏目关联
    Public _add_cut_ids As String = ""
    Public _select_cut_name As String = ""
    ''' <summary>
    ''' Like most state here, this is a public field, so any caller can set it without an event
    ''' being raised.
    ''' </summary>
    Public _is_dlg As Boolean = False
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    '是否等比放大
    Dim _is_in_selected As Boolean = False
    '显示现在与选择设计区的比率
    Dim _view_percent As Integer
    ''' <summary>
    ''' This field and _view_percent have no initializer, so both start at 0.
    ''' </summary>
    Dim _transparency As Integer
    '是否自动对齐分割点
    Dim _auto_align As Boolean = True
    Dim dr_help_line As DataRow

    ''' <summary>
    ''' One StatusStripCheckbox is created for each control instance, because VB runs field
    ''' initializers at the start of New, before the constructor body.
    ''' </summary>
    Dim tuc As New StatusStripCheckbox

End Class
