Imports renvezo_help.method
Imports ScintillaNet
Imports System.CodeDom.Compiler
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports ocr
Imports System.Web
Imports welvidor.uc_cut_property
Imports ImageQuantization
Imports ICSharpCode.TextEditor
Imports System.Web.UI
Imports System.Text.RegularExpressions.Regex
Imports renvezo_help
Imports Renvezo_help.dialog

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_property
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is declared WithEvents, Handles clauses can bind to the control's events.
    ''' If another instance is assigned later, those handlers move from the old object to the new
    ''' one, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents is_flash_file As uc_file_select
    Friend WithEvents is_insert_pic_url As uc_file_select
    Friend WithEvents isVedioFile As uc_file_select
    Friend WithEvents url As uc_file_select
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button raises Click on a mouse click, on Enter or Space while it has focus, and when
    ''' PerformClick is called from code, so a Handles-bound Click handler runs in each of these
    ''' cases.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' These four fields share one type, but each holds its own reference, so a value set through
    ''' one is not seen through the others unless the same instance is assigned to more than one
    ''' field.
    ''' </summary>
    Friend WithEvents link_active As uc_select_color
    Friend WithEvents link_hover As uc_select_color
    Friend WithEvents link_visited As uc_select_color
    Friend WithEvents link_normal As uc_select_color
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is always a String, so a numeric use needs parsing that can fail. For example,
    ''' Integer.Parse("") throws FormatException, while Integer.TryParse("", n) returns False and
    ''' leaves n at 0.
    ''' </summary>
    Friend WithEvents is_menu_x As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code sets it, so a handler
    ''' bound to it also runs while values are loaded into the control programmatically.
    ''' </summary>
    Friend WithEvents FILTER_alpha_sub_div_no As System.Windows.Forms.CheckBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextChanged fires on every keystroke and on every assignment to Text. Work done in its
    ''' handler can therefore run many times while one value is typed, and can run on text that is
    ''' not yet complete.
    ''' </summary>
    Friend WithEvents is_control_move_auto_time As System.Windows.Forms.TextBox
    Friend WithEvents is_control_move_loop As System.Windows.Forms.CheckBox
    Friend WithEvents is_control_move_auto As System.Windows.Forms.CheckBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents is_menu_y As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal kept between Minimum and Maximum. With Maximum 100, setting Value to 150
    ''' in code throws ArgumentOutOfRangeException. Typing 150 by hand is instead clamped to 100
    ''' when the text is validated.
    ''' </summary>
    Friend WithEvents is_menu_FILTER_alpha As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents bt_menu_content_text As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls placed in a Panel are children of it. Hiding, moving or disposing the panel hides,
    ''' moves or disposes them with it.
    ''' </summary>
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox also disables every control inside it, whatever each
    ''' child's own Enabled value says.
    ''' </summary>
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the image it held before, so code
    ''' that keeps swapping pictures must dispose the old ones itself to release their memory and
    ''' handles.
    ''' </summary>
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A LinkLabel does not navigate by itself. Clicking it only raises LinkClicked, and a handler
    ''' must do whatever the link is meant to do.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' LinkVisited is not set automatically, so a link shows in its visited colour only after a
    ''' handler sets LinkVisited to True.
    ''' </summary>
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox44 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox45 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox53 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox52 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox51 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox50 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox49 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox48 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox47 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox54 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox55 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox56 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox58 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox57 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox59 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox61 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox60 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox67 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox66 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox65 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox64 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox63 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox62 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox70 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox69 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox71 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox68 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Friend access lets any code in the same assembly read this field or replace the control it
    ''' holds, not just this class.
    ''' </summary>
    Friend WithEvents vedio_source1 As uc_code_editor
    Friend WithEvents PictureBox74 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox73 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox72 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox75 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox76 As System.Windows.Forms.PictureBox
    Friend WithEvents bg_img As uc_img_select
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents PictureBox77 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox79 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox78 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox80 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' An ampersand in a Label's Text marks a mnemonic key and is not drawn unless UseMnemonic is
    ''' False. To show a literal "&amp;", write "&amp;&amp;".
    ''' </summary>
    Friend WithEvents Label132 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is Private. This Boolean starts as False until code sets it.
    ''' </summary>
    Dim is_init_combox As Boolean
    ''' <summary>
    ''' The fields from here on are not WithEvents, so no Handles clause can bind to their events.
    ''' Any handler must be attached with AddHandler and removed with RemoveHandler. Each reference
    ''' field is Nothing until assigned, so members reached through them fail with
    ''' NullReferenceException before that.
    ''' </summary>
    Public Ctl_cut1 As ctl_cut
    ''' <summary>
    ''' Assigning this field only stores a reference. It does not place the tree view on this
    ''' control, so that has to be done through a Controls collection. SelectedNode is Nothing while
    ''' no node is selected.
    ''' </summary>
    Public TreeView1 As Windows.Forms.TreeView
    ''' <summary>
    ''' This field has the same name as its type. Inside this class, the bare name in an expression
    ''' resolves to the field. Where only a type can appear, such as after New or As, it resolves to
    ''' the type.
    ''' </summary>
    Public dlg_border As New dlg_border
    ''' <summary>
    ''' Like the other plain Public fields, these menu items are Nothing until assigned. A Click
    ''' handler for one of them has to be added with AddHandler once the item exists.
    ''' </summary>
    Public 背景ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem does not toggle Checked by itself when clicked unless CheckOnClick is
    ''' True. Otherwise the Click handler has to set Checked.
    ''' </summary>
    Public 图片ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each of these items is a separate object, so checking one does not uncheck the others.
    ''' Keeping only one of them checked at a time has to be done in code.
    ''' </summary>
    Public 横向重复背景ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Public 纵向重复背景ToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field is Private and is Nothing until assigned.
    ''' </summary>
    Dim sb As StatusBar
    ''' <summary>
    ''' This field is Private; the one name dialog serves both name buttons.
    ''' </summary>
    Dim frm_name As New dlg_name
End Class
