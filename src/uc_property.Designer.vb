Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    'REQUIRED BY THE VISUAL BASIC DESIGNER
    'IT CAN BE MODIFIED USING THE VISUAL BASIC DESIGNER
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_property))
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage普通属性 = New System.Windows.Forms.TabPage
        Me.PictureBox76 = New System.Windows.Forms.PictureBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.PictureBox44 = New System.Windows.Forms.PictureBox
        Me.PictureBox43 = New System.Windows.Forms.PictureBox
        Me.PictureBox38 = New System.Windows.Forms.PictureBox
        Me.PictureBox37 = New System.Windows.Forms.PictureBox
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.PictureBox34 = New System.Windows.Forms.PictureBox
        Me.PictureBox35 = New System.Windows.Forms.PictureBox
        Me.th = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.h_auto = New System.Windows.Forms.CheckBox
        Me.css_name_style = New System.Windows.Forms.ComboBox
        Me.scroll_style = New System.Windows.Forms.ComboBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label122 = New System.Windows.Forms.Label
        Me.float = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.is_out_div = New System.Windows.Forms.CheckBox
        Me.tlock = New System.Windows.Forms.CheckBox
        Me.bg_repeat = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PictureBox33 = New System.Windows.Forms.PictureBox
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me.w_auto = New System.Windows.Forms.CheckBox
        Me.w_100 = New System.Windows.Forms.CheckBox
        Me.tw = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.bg_postion = New System.Windows.Forms.ComboBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox42 = New System.Windows.Forms.PictureBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox41 = New System.Windows.Forms.PictureBox
        Me.PictureBox40 = New System.Windows.Forms.PictureBox
        Me.PictureBox39 = New System.Windows.Forms.PictureBox
        Me.border_style = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.border_width = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ty = New System.Windows.Forms.TextBox
        Me.tx = New System.Windows.Forms.TextBox
        Me.tname = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cut_is_show = New System.Windows.Forms.CheckBox
        Me.lbl_tip = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PictureBox27 = New System.Windows.Forms.PictureBox
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.is_img = New System.Windows.Forms.CheckBox
        Me.is_bg_repert_y = New System.Windows.Forms.CheckBox
        Me.is_bg_repert_x = New System.Windows.Forms.CheckBox
        Me.is_bg_out = New System.Windows.Forms.CheckBox
        Me.bg_width = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.TabPage链接和距离 = New System.Windows.Forms.TabPage
        Me.link_active_other_css = New System.Windows.Forms.TextBox
        Me.link_hover_other_css = New System.Windows.Forms.TextBox
        Me.is_now_link_style = New System.Windows.Forms.RichTextBox
        Me.cm_richtext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem剪切 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem复制 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem粘贴 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem全选 = New System.Windows.Forms.ToolStripMenuItem
        Me.link_visited_other_css = New System.Windows.Forms.TextBox
        Me.link_normal_other_css = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.PictureBox54 = New System.Windows.Forms.PictureBox
        Me._padding = New System.Windows.Forms.NumericUpDown
        Me.Label73 = New System.Windows.Forms.Label
        Me.padding_bottom = New System.Windows.Forms.NumericUpDown
        Me.Label71 = New System.Windows.Forms.Label
        Me.padding_right = New System.Windows.Forms.NumericUpDown
        Me.Label72 = New System.Windows.Forms.Label
        Me.padding_top = New System.Windows.Forms.NumericUpDown
        Me.Label70 = New System.Windows.Forms.Label
        Me.padding_left = New System.Windows.Forms.NumericUpDown
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.PictureBox53 = New System.Windows.Forms.PictureBox
        Me.PictureBox52 = New System.Windows.Forms.PictureBox
        Me.PictureBox51 = New System.Windows.Forms.PictureBox
        Me.PictureBox50 = New System.Windows.Forms.PictureBox
        Me.PictureBox49 = New System.Windows.Forms.PictureBox
        Me.PictureBox48 = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Button60 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox47 = New System.Windows.Forms.PictureBox
        Me.PictureBox46 = New System.Windows.Forms.PictureBox
        Me.PictureBox45 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.url_target = New System.Windows.Forms.ComboBox
        Me.title = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button55 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.text_decoration = New System.Windows.Forms.ComboBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.TabPage文本 = New System.Windows.Forms.TabPage
        Me.PictureBox55 = New System.Windows.Forms.PictureBox
        Me.word = New ICSharpCode.TextEditor.TextEditorControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button29 = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.PictureBox58 = New System.Windows.Forms.PictureBox
        Me.PictureBox57 = New System.Windows.Forms.PictureBox
        Me.Button51 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.html_last = New ICSharpCode.TextEditor.TextEditorControl
        Me.html_pre = New ICSharpCode.TextEditor.TextEditorControl
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.PictureBox56 = New System.Windows.Forms.PictureBox
        Me.Button52 = New System.Windows.Forms.Button
        Me.font_family = New System.Windows.Forms.ComboBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.font_size = New System.Windows.Forms.NumericUpDown
        Me.line_height = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.is_bold = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.text_align = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage数据源 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.is_pages_content = New System.Windows.Forms.CheckBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.bt_算出调用条数 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.data_order_by = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.data_order_field = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.data_tj = New System.Windows.Forms.TextBox
        Me.data_top_num = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.data_table = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.is_pages_num = New System.Windows.Forms.CheckBox
        Me.TabPage数据 = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.is_data_banner_name = New System.Windows.Forms.TextBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.Label119 = New System.Windows.Forms.Label
        Me.is_data_banner = New System.Windows.Forms.CheckBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.link_from_function = New System.Windows.Forms.CheckBox
        Me.link_field = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.template_item_field_id = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.data_link_target = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.img_auto_scale = New System.Windows.Forms.CheckBox
        Me.upload_path = New System.Windows.Forms.ComboBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.title_field = New System.Windows.Forms.ComboBox
        Me.alt_field = New System.Windows.Forms.ComboBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.img_field = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.template_item_field_title = New CSUST.Data.MultiColumnComboBoxEx
        Me.guanlian_field = New System.Windows.Forms.ComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.no_html = New System.Windows.Forms.CheckBox
        Me.is_txt_to_html = New System.Windows.Forms.CheckBox
        Me.data_ajax_update_show_field = New System.Windows.Forms.CheckBox
        Me.data_ajax_show_field = New System.Windows.Forms.CheckBox
        Me.lastWord = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.preWord = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.field_len = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.is_substring = New System.Windows.Forms.CheckBox
        Me.TabPage下拉菜单 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.PictureBox80 = New System.Windows.Forms.PictureBox
        Me.PictureBox79 = New System.Windows.Forms.PictureBox
        Me.bt_menu_content_item = New System.Windows.Forms.Button
        Me.PictureBox78 = New System.Windows.Forms.PictureBox
        Me.is_menu_content = New System.Windows.Forms.TextBox
        Me.bt_menu_content_data = New System.Windows.Forms.Button
        Me.is_menu_html_content1 = New System.Windows.Forms.RadioButton
        Me.bt_menu_content_html = New System.Windows.Forms.Button
        Me.bt_menu_content_text = New System.Windows.Forms.Button
        Me.is_menu_html_content = New System.Windows.Forms.RadioButton
        Me.PictureBox75 = New System.Windows.Forms.PictureBox
        Me.PictureBox67 = New System.Windows.Forms.PictureBox
        Me.PictureBox66 = New System.Windows.Forms.PictureBox
        Me.PictureBox65 = New System.Windows.Forms.PictureBox
        Me.PictureBox64 = New System.Windows.Forms.PictureBox
        Me.PictureBox63 = New System.Windows.Forms.PictureBox
        Me.PictureBox62 = New System.Windows.Forms.PictureBox
        Me.PictureBox61 = New System.Windows.Forms.PictureBox
        Me.PictureBox60 = New System.Windows.Forms.PictureBox
        Me.PictureBox59 = New System.Windows.Forms.PictureBox
        Me.is_menu_FILTER_alpha = New System.Windows.Forms.NumericUpDown
        Me.Label108 = New System.Windows.Forms.Label
        Me.is_menu_y = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.is_menu_x = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.PictureBox74 = New System.Windows.Forms.PictureBox
        Me.PictureBox73 = New System.Windows.Forms.PictureBox
        Me.PictureBox72 = New System.Windows.Forms.PictureBox
        Me.is_menu_text_align = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.is_menu_font_size = New System.Windows.Forms.NumericUpDown
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.is_menu_font_bold = New System.Windows.Forms.CheckBox
        Me.is_menu_Direction = New System.Windows.Forms.ComboBox
        Me.is_menu_height = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox70 = New System.Windows.Forms.PictureBox
        Me.PictureBox69 = New System.Windows.Forms.PictureBox
        Me.is_menu_space_bg_height = New System.Windows.Forms.NumericUpDown
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox71 = New System.Windows.Forms.PictureBox
        Me.PictureBox68 = New System.Windows.Forms.PictureBox
        Me.is_menu_border_width = New System.Windows.Forms.NumericUpDown
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.is_menu_width = New System.Windows.Forms.NumericUpDown
        Me.Label99 = New System.Windows.Forms.Label
        Me.is_menu = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabPage表单 = New System.Windows.Forms.TabPage
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.form_target = New System.Windows.Forms.ComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.form_action = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.form_method = New CSUST.Data.MultiColumnComboBoxEx
        Me.form_enctype = New CSUST.Data.MultiColumnComboBoxEx
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.TabPage网页控件 = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.is_hidden = New System.Windows.Forms.RadioButton
        Me.is_textbox = New System.Windows.Forms.RadioButton
        Me.is_password = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.is_radio = New System.Windows.Forms.RadioButton
        Me.is_label = New System.Windows.Forms.RadioButton
        Me.is_combox = New System.Windows.Forms.RadioButton
        Me.is_button_img = New System.Windows.Forms.RadioButton
        Me.is_textarea = New System.Windows.Forms.RadioButton
        Me.is_checkbox = New System.Windows.Forms.RadioButton
        Me.is_button = New System.Windows.Forms.RadioButton
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.is_textbox_jsdate = New System.Windows.Forms.CheckBox
        Me.Button42 = New System.Windows.Forms.Button
        Me.ctl_value = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.ctl_bind_field = New CSUST.Data.MultiColumnComboBoxEx
        Me.Label81 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.ctl_items = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ctl_name = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.control_caption = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.is_textbox_tip = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.is_data_repeater = New System.Windows.Forms.RadioButton
        Me.is_data_list_column_num = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.is_data_list = New System.Windows.Forms.RadioButton
        Me.TabPage滚动 = New System.Windows.Forms.TabPage
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.is_control_move_auto_time = New System.Windows.Forms.TextBox
        Me.is_control_move_loop = New System.Windows.Forms.CheckBox
        Me.is_control_move_auto = New System.Windows.Forms.CheckBox
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.is_control_right_id = New System.Windows.Forms.TextBox
        Me.is_control_left_id = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.is_control_move = New System.Windows.Forms.CheckBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.is_scroll_style = New System.Windows.Forms.ListBox
        Me.is_scroll = New System.Windows.Forms.CheckBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.is_scroll_content = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPage滑动门 = New System.Windows.Forms.TabPage
        Me.PictureBox77 = New System.Windows.Forms.PictureBox
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.TabPageJAVASCRIPT = New System.Windows.Forms.TabPage
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.position = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.display_hide = New System.Windows.Forms.RadioButton
        Me.display_show = New System.Windows.Forms.RadioButton
        Me.pre_load_pic = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabPage滤镜 = New System.Windows.Forms.TabPage
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.FILTER_alpha_sub_div_no = New System.Windows.Forms.CheckBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.FILTER_alpha = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.TabPageFlash图片切换 = New System.Windows.Forms.TabPage
        Me.Label132 = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.is_swf_switch_type = New System.Windows.Forms.ComboBox
        Me.is_swf_switch = New System.Windows.Forms.CheckBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.pic_swf_switch = New System.Windows.Forms.PictureBox
        Me.TabPage视频 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.isVedioField = New System.Windows.Forms.ComboBox
        Me.vedio_field_path = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.isVedioType_swf = New System.Windows.Forms.RadioButton
        Me.isVedioType_flv = New System.Windows.Forms.RadioButton
        Me.isVedioType_rm = New System.Windows.Forms.RadioButton
        Me.isVedioType_wmv = New System.Windows.Forms.RadioButton
        Me.isVedio = New System.Windows.Forms.CheckBox
        Me.TabPage播入 = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label113 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Button47 = New System.Windows.Forms.Button
        Me.is_insert_data_edit_code = New System.Windows.Forms.CheckBox
        Me.is_insert_data_add_edit_code_table = New System.Windows.Forms.TextBox
        Me.Button46 = New System.Windows.Forms.Button
        Me.Label57 = New System.Windows.Forms.Label
        Me.is_insert_data_add_edit_code = New System.Windows.Forms.CheckBox
        Me.is_insert_data_add_code = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.is_flash = New System.Windows.Forms.CheckBox
        Me.is_flash_transparent = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.is_insert_pic = New System.Windows.Forms.CheckBox
        Me.TabPage_AJAX = New System.Windows.Forms.TabPage
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.ajax_show_field = New System.Windows.Forms.TextBox
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.ajax_update_show_field = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.ajax_auto_refresh_time = New System.Windows.Forms.NumericUpDown
        Me.ajax_auto_refresh = New System.Windows.Forms.CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.TabPage服务器事件 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button48 = New System.Windows.Forms.Button
        Me.server_click = New System.Windows.Forms.RichTextBox
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.TabPage特效1 = New System.Windows.Forms.TabPage
        Me.Button54 = New System.Windows.Forms.Button
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Special_effects = New System.Windows.Forms.TextBox
        Me.Special_effects0 = New System.Windows.Forms.RadioButton
        Me.Button53 = New System.Windows.Forms.Button
        Me.Special_effects_content = New System.Windows.Forms.TextBox
        Me.Special_effects1 = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage补充样式 = New System.Windows.Forms.TabPage
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label90 = New System.Windows.Forms.Label
        Me.css_other = New ICSharpCode.TextEditor.TextEditorControl
        Me.TabPage输出 = New System.Windows.Forms.TabPage
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_out_path = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_类型 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.bg_img = New welvidor.uc_img_select
        Me.include_file = New welvidor.uc_file_select
        Me.back_ground_color = New welvidor.uc_select_color
        Me.border_color = New welvidor.uc_select_color
        Me.link_active = New welvidor.uc_select_color
        Me.link_hover = New welvidor.uc_select_color
        Me.link_visited = New welvidor.uc_select_color
        Me.link_normal = New welvidor.uc_select_color
        Me.url = New welvidor.uc_file_select
        Me.font_color = New welvidor.uc_select_color
        Me.data_link = New welvidor.uc_file_select
        Me.is_menu_color = New welvidor.uc_select_color
        Me.is_menu_space_bg = New welvidor.uc_img_select
        Me.is_menu_border_color = New welvidor.uc_select_color
        Me.is_menu_bg = New welvidor.uc_img_select
        Me.is_menu_bg_color = New welvidor.uc_select_color
        Me.form_server_submit = New welvidor.uc_server_action
        Me.form_js_submit = New welvidor.uc_javascrpt_action
        Me.is_textbox_color = New welvidor.uc_select_color
        Me.Uc_property_tab1 = New welvidor.uc_property_tab
        Me.Uc_javascrpt_action1 = New welvidor.uc_javascrpt_action
        Me.Uc_javascrpt_action2 = New welvidor.uc_javascrpt_action
        Me.Uc_javascrpt_action3 = New welvidor.uc_javascrpt_action
        Me.Bcastr41 = New welvidor.picFlash
        Me.vedio_source1 = New welvidor.uc_code_editor
        Me.isVedioFile = New welvidor.uc_file_select
        Me.Uc_select_color2 = New welvidor.uc_select_color
        Me.Uc_select_color1 = New welvidor.uc_select_color
        Me.is_flash_file = New welvidor.uc_file_select
        Me.is_insert_pic_url = New welvidor.uc_file_select
        Me.TabControl2.SuspendLayout()
        Me.TabPage普通属性.SuspendLayout()
        CType(Me.PictureBox76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage链接和距离.SuspendLayout()
        Me.cm_richtext.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._padding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage文本.SuspendLayout()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage数据源.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage数据.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.field_len, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage下拉菜单.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.PictureBox80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_FILTER_alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage表单.SuspendLayout()
        Me.TabPage网页控件.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.is_data_list_column_num, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage滚动.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage滑动门.SuspendLayout()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageJAVASCRIPT.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage滤镜.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FILTER_alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFlash图片切换.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_swf_switch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage视频.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage播入.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_AJAX.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ajax_auto_refresh_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage服务器事件.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage特效1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage补充样式.SuspendLayout()
        Me.TabPage输出.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage普通属性)
        Me.TabControl2.Controls.Add(Me.TabPage链接和距离)
        Me.TabControl2.Controls.Add(Me.TabPage文本)
        Me.TabControl2.Controls.Add(Me.TabPage数据源)
        Me.TabControl2.Controls.Add(Me.TabPage数据)
        Me.TabControl2.Controls.Add(Me.TabPage下拉菜单)
        Me.TabControl2.Controls.Add(Me.TabPage表单)
        Me.TabControl2.Controls.Add(Me.TabPage网页控件)
        Me.TabControl2.Controls.Add(Me.TabPage滚动)
        Me.TabControl2.Controls.Add(Me.TabPage滑动门)
        Me.TabControl2.Controls.Add(Me.TabPageJAVASCRIPT)
        Me.TabControl2.Controls.Add(Me.TabPage滤镜)
        Me.TabControl2.Controls.Add(Me.TabPageFlash图片切换)
        Me.TabControl2.Controls.Add(Me.TabPage视频)
        Me.TabControl2.Controls.Add(Me.TabPage播入)
        Me.TabControl2.Controls.Add(Me.TabPage_AJAX)
        Me.TabControl2.Controls.Add(Me.TabPage服务器事件)
        Me.TabControl2.Controls.Add(Me.TabPage特效1)
        Me.TabControl2.Controls.Add(Me.TabPage补充样式)
        Me.TabControl2.Controls.Add(Me.TabPage输出)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1376, 188)
        Me.TabControl2.TabIndex = 1
        '
        'TabPage普通属性
        '
        Me.TabPage普通属性.AutoScroll = True
        Me.TabPage普通属性.Controls.Add(Me.PictureBox76)
        Me.TabPage普通属性.Controls.Add(Me.bg_img)
        Me.TabPage普通属性.Controls.Add(Me.Label131)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox44)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox43)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox38)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox37)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox36)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox30)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox29)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox28)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox22)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox21)
        Me.TabPage普通属性.Controls.Add(Me.PictureBox20)
        Me.TabPage普通属性.Controls.Add(Me.Panel18)
        Me.TabPage普通属性.Controls.Add(Me.css_name_style)
        Me.TabPage普通属性.Controls.Add(Me.scroll_style)
        Me.TabPage普通属性.Controls.Add(Me.Button6)
        Me.TabPage普通属性.Controls.Add(Me.Label122)
        Me.TabPage普通属性.Controls.Add(Me.float)
        Me.TabPage普通属性.Controls.Add(Me.Label56)
        Me.TabPage普通属性.Controls.Add(Me.is_out_div)
        Me.TabPage普通属性.Controls.Add(Me.tlock)
        Me.TabPage普通属性.Controls.Add(Me.bg_repeat)
        Me.TabPage普通属性.Controls.Add(Me.Label47)
        Me.TabPage普通属性.Controls.Add(Me.Panel7)
        Me.TabPage普通属性.Controls.Add(Me.bg_postion)
        Me.TabPage普通属性.Controls.Add(Me.Panel6)
        Me.TabPage普通属性.Controls.Add(Me.Label48)
        Me.TabPage普通属性.Controls.Add(Me.back_ground_color)
        Me.TabPage普通属性.Controls.Add(Me.Button19)
        Me.TabPage普通属性.Controls.Add(Me.Panel4)
        Me.TabPage普通属性.Controls.Add(Me.ty)
        Me.TabPage普通属性.Controls.Add(Me.tx)
        Me.TabPage普通属性.Controls.Add(Me.tname)
        Me.TabPage普通属性.Controls.Add(Me.Label12)
        Me.TabPage普通属性.Controls.Add(Me.cut_is_show)
        Me.TabPage普通属性.Controls.Add(Me.lbl_tip)
        Me.TabPage普通属性.Controls.Add(Me.Label3)
        Me.TabPage普通属性.Controls.Add(Me.Label2)
        Me.TabPage普通属性.Controls.Add(Me.Label1)
        Me.TabPage普通属性.Controls.Add(Me.GroupBox5)
        Me.TabPage普通属性.Controls.Add(Me.Label129)
        Me.TabPage普通属性.Location = New System.Drawing.Point(4, 42)
        Me.TabPage普通属性.Name = "TabPage普通属性"
        Me.TabPage普通属性.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage普通属性.Size = New System.Drawing.Size(1368, 142)
        Me.TabPage普通属性.TabIndex = 0
        Me.TabPage普通属性.Text = "Basic Attribute"
        Me.TabPage普通属性.UseVisualStyleBackColor = True
        '
        'PictureBox76
        '
        Me.PictureBox76.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox76.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox76.Location = New System.Drawing.Point(1035, 71)
        Me.PictureBox76.Name = "PictureBox76"
        Me.PictureBox76.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox76.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox76, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Insert External Background Image", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox76.TabIndex = 124
        Me.PictureBox76.TabStop = False
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(521, 73)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(171, 14)
        Me.Label131.TabIndex = 122
        Me.Label131.Text = "Insert External Background Image:"
        '
        'PictureBox44
        '
        Me.PictureBox44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox44.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox44.Location = New System.Drawing.Point(581, 105)
        Me.PictureBox44.Name = "PictureBox44"
        Me.PictureBox44.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox44, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox44.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox44.TabIndex = 121
        Me.PictureBox44.TabStop = False
        '
        'PictureBox43
        '
        Me.PictureBox43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox43.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox43.Location = New System.Drawing.Point(429, 105)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox43, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the float property for the selected slice (View when and how t" & _
                    "o use this function >>) (Glossary: Slice means one part/section of the graphic w" & _
                    "eb design divided by SliceMaker product)", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox43.TabIndex = 120
        Me.PictureBox43.TabStop = False
        '
        'PictureBox38
        '
        Me.PictureBox38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox38.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox38.Location = New System.Drawing.Point(1206, 42)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox38, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox38.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox38.TabIndex = 119
        Me.PictureBox38.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox37.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox37.Location = New System.Drawing.Point(988, 42)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox37, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox37.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox37.TabIndex = 118
        Me.PictureBox37.TabStop = False
        '
        'PictureBox36
        '
        Me.PictureBox36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox36.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox36.Location = New System.Drawing.Point(781, 43)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox36, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox36.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox36.TabIndex = 117
        Me.PictureBox36.TabStop = False
        '
        'PictureBox30
        '
        Me.PictureBox30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox30.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox30.Location = New System.Drawing.Point(159, 40)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox30, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox30.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox30.TabIndex = 113
        Me.PictureBox30.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox29.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox29.Location = New System.Drawing.Point(1073, 10)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox29, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox29.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox29.TabIndex = 112
        Me.PictureBox29.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox28.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox28.Location = New System.Drawing.Point(979, 10)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox28, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox28.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox28.TabIndex = 111
        Me.PictureBox28.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox22.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox22.Location = New System.Drawing.Point(289, 8)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox22, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can specify your own selector: ID or Class. Note: If you have no ide" & _
                    "a on how to do this, simply leave it to the default.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox22.TabIndex = 108
        Me.PictureBox22.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox21.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox21.Location = New System.Drawing.Point(84, 40)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox21, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox21.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox21.TabIndex = 106
        Me.PictureBox21.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox20.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox20.Location = New System.Drawing.Point(142, 10)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox20, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox20.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox20.TabIndex = 105
        Me.PictureBox20.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel18.Controls.Add(Me.PictureBox34)
        Me.Panel18.Controls.Add(Me.PictureBox35)
        Me.Panel18.Controls.Add(Me.th)
        Me.Panel18.Controls.Add(Me.Label4)
        Me.Panel18.Controls.Add(Me.h_auto)
        Me.Panel18.Location = New System.Drawing.Point(424, 36)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(168, 26)
        Me.Panel18.TabIndex = 73
        '
        'PictureBox34
        '
        Me.PictureBox34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox34.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox34.Location = New System.Drawing.Point(87, 5)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox34, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox34.SuperTooltip"), Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox34.TabIndex = 117
        Me.PictureBox34.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox35.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox35.Location = New System.Drawing.Point(149, 5)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

    Public WithEvents TabControl2 As System.Windows.Forms.TabControl
    Public WithEvents float As System.Windows.Forms.ComboBox
    Public WithEvents tw As System.Windows.Forms.TextBox
    Public WithEvents bg_repeat As System.Windows.Forms.ComboBox
    Public WithEvents bg_postion As System.Windows.Forms.ComboBox
    Public WithEvents bg_width As System.Windows.Forms.TextBox
    Public WithEvents url_target As System.Windows.Forms.ComboBox
    Public WithEvents title As System.Windows.Forms.TextBox
    Public WithEvents h_auto As System.Windows.Forms.CheckBox
    Public WithEvents back_ground_color As welvidor.uc_select_color
    Public WithEvents border_style As System.Windows.Forms.ComboBox
    Public WithEvents border_width As System.Windows.Forms.NumericUpDown
    Public WithEvents border_color As welvidor.uc_select_color
    Public WithEvents is_out_div As System.Windows.Forms.CheckBox
    Public WithEvents th As System.Windows.Forms.TextBox
    Public WithEvents ty As System.Windows.Forms.TextBox
    Public WithEvents tx As System.Windows.Forms.TextBox
    Public WithEvents tname As System.Windows.Forms.TextBox
    Public WithEvents cut_is_show As System.Windows.Forms.CheckBox
    Public WithEvents tlock As System.Windows.Forms.CheckBox
    Public WithEvents is_img As System.Windows.Forms.CheckBox
    Public WithEvents is_bg_repert_y As System.Windows.Forms.CheckBox
    Public WithEvents is_bg_repert_x As System.Windows.Forms.CheckBox
    Public WithEvents is_bg_out As System.Windows.Forms.CheckBox
    Public WithEvents TabPage普通属性 As System.Windows.Forms.TabPage
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Panel6 As System.Windows.Forms.Panel
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Button19 As System.Windows.Forms.Button
    Public WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lbl_tip As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents TabPage链接和距离 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Public WithEvents _padding As System.Windows.Forms.NumericUpDown
    Public WithEvents Label73 As System.Windows.Forms.Label
    Public WithEvents padding_bottom As System.Windows.Forms.NumericUpDown
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents padding_right As System.Windows.Forms.NumericUpDown
    Public WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents padding_top As System.Windows.Forms.NumericUpDown
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents padding_left As System.Windows.Forms.NumericUpDown
    Public WithEvents Label69 As System.Windows.Forms.Label
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents text_decoration As System.Windows.Forms.ComboBox
    Public WithEvents TabPage文本 As System.Windows.Forms.TabPage
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button34 As System.Windows.Forms.Button
    Public WithEvents is_bold As System.Windows.Forms.CheckBox

    Public WithEvents font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents text_align As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents font_color As welvidor.uc_select_color
    Public WithEvents TabPage数据源 As System.Windows.Forms.TabPage
    Public WithEvents Panel11 As System.Windows.Forms.Panel
    Public WithEvents is_pages_content As System.Windows.Forms.CheckBox
    Public WithEvents Panel9 As System.Windows.Forms.Panel
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents data_order_by As System.Windows.Forms.ComboBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents data_order_field As System.Windows.Forms.ComboBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button15 As System.Windows.Forms.Button
    Public WithEvents data_tj As System.Windows.Forms.TextBox
    Public WithEvents data_top_num As System.Windows.Forms.NumericUpDown
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents data_table As System.Windows.Forms.TextBox
    Public WithEvents Button10 As System.Windows.Forms.Button
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents is_pages_num As System.Windows.Forms.CheckBox
    Public WithEvents TabPage数据 As System.Windows.Forms.TabPage
    Public WithEvents is_data_banner As System.Windows.Forms.CheckBox
    Public WithEvents Panel10 As System.Windows.Forms.Panel
    Public WithEvents link_field As System.Windows.Forms.ComboBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents template_item_field_id As System.Windows.Forms.ComboBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents data_link_target As System.Windows.Forms.ComboBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Panel8 As System.Windows.Forms.Panel
    Public WithEvents title_field As System.Windows.Forms.ComboBox
    Public WithEvents alt_field As System.Windows.Forms.ComboBox
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents img_field As System.Windows.Forms.ComboBox
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Panel5 As System.Windows.Forms.Panel
    Public WithEvents is_txt_to_html As System.Windows.Forms.CheckBox
    Public WithEvents data_ajax_update_show_field As System.Windows.Forms.CheckBox
    Public WithEvents data_ajax_show_field As System.Windows.Forms.CheckBox
    Public WithEvents lastWord As System.Windows.Forms.TextBox
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents preWord As System.Windows.Forms.TextBox
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents field_len As System.Windows.Forms.NumericUpDown
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents is_substring As System.Windows.Forms.CheckBox
    Public WithEvents TabPage下拉菜单 As System.Windows.Forms.TabPage
    Public WithEvents is_menu_bg_color As welvidor.uc_select_color
    Public WithEvents is_menu_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents is_menu_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents is_menu_content As System.Windows.Forms.TextBox
    Public WithEvents bt_menu_content_item As System.Windows.Forms.Button
    Public WithEvents is_menu As System.Windows.Forms.CheckBox
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents TabPage网页控件 As System.Windows.Forms.TabPage
    Public WithEvents TabPage滚动 As System.Windows.Forms.TabPage
    Public WithEvents is_scroll_content As System.Windows.Forms.TextBox
    Public WithEvents Button16 As System.Windows.Forms.Button

    Public WithEvents is_scroll As System.Windows.Forms.CheckBox
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents TabPage滑动门 As System.Windows.Forms.TabPage
    Public WithEvents TabPageJAVASCRIPT As System.Windows.Forms.TabPage
    Public WithEvents TabControl3 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Uc_javascrpt_action1 As welvidor.uc_javascrpt_action
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Uc_javascrpt_action2 As welvidor.uc_javascrpt_action
    Public WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Uc_javascrpt_action3 As welvidor.uc_javascrpt_action
    Public WithEvents position As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents display_hide As System.Windows.Forms.RadioButton
    Public WithEvents display_show As System.Windows.Forms.RadioButton
    Public WithEvents pre_load_pic As System.Windows.Forms.CheckBox
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents TabPage滤镜 As System.Windows.Forms.TabPage
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents FILTER_alpha As System.Windows.Forms.NumericUpDown
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents TabPageFlash图片切换 As System.Windows.Forms.TabPage
    Public WithEvents is_swf_switch As System.Windows.Forms.CheckBox
    Public WithEvents TabPage视频 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents isVedioType_swf As System.Windows.Forms.RadioButton
    Public WithEvents isVedioType_flv As System.Windows.Forms.RadioButton
    Public WithEvents isVedioType_rm As System.Windows.Forms.RadioButton
    Public WithEvents isVedioType_wmv As System.Windows.Forms.RadioButton
    Public WithEvents isVedioField As System.Windows.Forms.ComboBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents isVedio As System.Windows.Forms.CheckBox
    Public WithEvents TabPage播入 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Public WithEvents Button47 As System.Windows.Forms.Button
    Public WithEvents is_insert_data_edit_code As System.Windows.Forms.CheckBox
    Public WithEvents is_insert_data_add_edit_code_table As System.Windows.Forms.TextBox
    Public WithEvents Button46 As System.Windows.Forms.Button
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents is_insert_data_add_edit_code As System.Windows.Forms.CheckBox
    Public WithEvents is_insert_data_add_code As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents is_flash As System.Windows.Forms.CheckBox
    Public WithEvents is_flash_transparent As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents is_insert_pic As System.Windows.Forms.CheckBox
    Public WithEvents TabPage_AJAX As System.Windows.Forms.TabPage
    Public WithEvents Button33 As System.Windows.Forms.Button
    Public WithEvents Button36 As System.Windows.Forms.Button
    Public WithEvents ajax_update_show_field As System.Windows.Forms.TextBox
    Public WithEvents Label55 As System.Windows.Forms.Label
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents Button27 As System.Windows.Forms.Button
    Public WithEvents ajax_show_field As System.Windows.Forms.TextBox
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents TabPage输出 As System.Windows.Forms.TabPage
    Public WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Public WithEvents TabPage服务器事件 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Public WithEvents Button48 As System.Windows.Forms.Button
    Public WithEvents server_click As System.Windows.Forms.RichTextBox
    Public WithEvents Button44 As System.Windows.Forms.Button
    Public WithEvents Button45 As System.Windows.Forms.Button
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Public WithEvents upload_path As System.Windows.Forms.ComboBox
    Public WithEvents Label97 As System.Windows.Forms.Label
    Public WithEvents is_menu_width As System.Windows.Forms.NumericUpDown

    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents is_menu_color As welvidor.uc_select_color
    Public WithEvents Label100 As System.Windows.Forms.Label
    Public WithEvents is_menu_space_bg As welvidor.uc_img_select
    Public WithEvents Label101 As System.Windows.Forms.Label
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents is_menu_border_width As System.Windows.Forms.NumericUpDown
    Public WithEvents is_menu_border_color As welvidor.uc_select_color
    Public WithEvents Label103 As System.Windows.Forms.Label
    Public WithEvents Label104 As System.Windows.Forms.Label
    Public WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents is_menu_space_bg_height As System.Windows.Forms.NumericUpDown
    Public WithEvents Label102 As System.Windows.Forms.Label
    Public WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Public WithEvents Uc_select_color2 As welvidor.uc_select_color
    Public WithEvents Panel12 As System.Windows.Forms.Panel
    Public WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Public WithEvents Uc_select_color1 As welvidor.uc_select_color
    Public WithEvents Label114 As System.Windows.Forms.Label
    Public WithEvents Label115 As System.Windows.Forms.Label
    Public WithEvents Label116 As System.Windows.Forms.Label
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Public WithEvents Label113 As System.Windows.Forms.Label
    Public WithEvents Label117 As System.Windows.Forms.Label
    Public WithEvents Button18 As System.Windows.Forms.Button
    Public WithEvents Button17 As System.Windows.Forms.Button
    Public WithEvents bt_menu_content_data As System.Windows.Forms.Button
    Public WithEvents is_menu_html_content1 As System.Windows.Forms.RadioButton
    Public WithEvents is_menu_html_content As System.Windows.Forms.RadioButton
    Public WithEvents Label118 As System.Windows.Forms.Label
    Public WithEvents is_menu_height As System.Windows.Forms.TextBox
    Public WithEvents is_data_banner_name As System.Windows.Forms.TextBox
    Public WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Public WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Public WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Public WithEvents Button25 As System.Windows.Forms.Button
    Public WithEvents Button26 As System.Windows.Forms.Button
    Public WithEvents Button23 As System.Windows.Forms.Button
    Public WithEvents Button24 As System.Windows.Forms.Button
    Public WithEvents w_auto As System.Windows.Forms.CheckBox
    Public WithEvents w_100 As System.Windows.Forms.CheckBox
    Public WithEvents scroll_style As System.Windows.Forms.ComboBox
    Public WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Public WithEvents is_password As System.Windows.Forms.RadioButton
    Public WithEvents is_checkbox As System.Windows.Forms.RadioButton
    Public WithEvents is_textbox As System.Windows.Forms.RadioButton
    Public WithEvents is_radio As System.Windows.Forms.RadioButton
    Public WithEvents is_combox As System.Windows.Forms.RadioButton
    Public WithEvents is_textarea As System.Windows.Forms.RadioButton
    Public WithEvents is_button_img As System.Windows.Forms.RadioButton
    Public WithEvents is_label As System.Windows.Forms.RadioButton
    Public WithEvents is_data_list As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Public WithEvents is_data_repeater As System.Windows.Forms.RadioButton
    Public WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Public WithEvents ctl_items As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents ctl_name As System.Windows.Forms.TextBox
    Public WithEvents Label23 As System.Windows.Forms.Label

    Public WithEvents control_caption As System.Windows.Forms.TextBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents is_textbox_color As welvidor.uc_select_color
    Public WithEvents is_textbox_tip As System.Windows.Forms.TextBox
    Public WithEvents Label123 As System.Windows.Forms.Label
    Public WithEvents Label124 As System.Windows.Forms.Label
    Public WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Public WithEvents line_height As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Public WithEvents Label128 As System.Windows.Forms.Label
    Public WithEvents font_family As System.Windows.Forms.ComboBox
    Public WithEvents ToolStripStatusLabel_out_path As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Label129 As System.Windows.Forms.Label
    Public WithEvents css_name_style As System.Windows.Forms.ComboBox
    Public WithEvents ToolStripStatusLabel_类型 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents is_data_list_column_num As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Uc_property_tab1 As welvidor.uc_property_tab
    Public WithEvents no_html As System.Windows.Forms.CheckBox
    Public WithEvents bt_算出调用条数 As System.Windows.Forms.Button
    Public WithEvents is_menu_bg As welvidor.uc_img_select
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents bt_menu_content_html As System.Windows.Forms.Button
    Public WithEvents is_menu_Direction As System.Windows.Forms.ComboBox
    Public WithEvents Bcastr41 As welvidor.picFlash
    Public WithEvents is_swf_switch_type As System.Windows.Forms.ComboBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents is_menu_text_align As System.Windows.Forms.ComboBox
    Public WithEvents img_auto_scale As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage表单 As System.Windows.Forms.TabPage
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Public WithEvents form_target As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents form_js_submit As welvidor.uc_javascrpt_action
    Public WithEvents form_action As System.Windows.Forms.TextBox
    Public WithEvents form_enctype As CSUST.Data.MultiColumnComboBoxEx
    Public WithEvents form_method As CSUST.Data.MultiColumnComboBoxEx
    Public WithEvents Button13 As System.Windows.Forms.Button
    Public WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Public WithEvents Button21 As System.Windows.Forms.Button
    Public WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents cm_richtext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem剪切 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem复制 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem粘贴 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem全选 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Public WithEvents form_server_submit As welvidor.uc_server_action
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents ctl_bind_field As CSUST.Data.MultiColumnComboBoxEx
    Public WithEvents is_hidden As System.Windows.Forms.RadioButton
    Public WithEvents ctl_value As System.Windows.Forms.TextBox
    Public WithEvents Label82 As System.Windows.Forms.Label
    Public WithEvents guanlian_field As System.Windows.Forms.ComboBox
    Public WithEvents Label83 As System.Windows.Forms.Label

    Public WithEvents template_item_field_title As CSUST.Data.MultiColumnComboBoxEx
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Public WithEvents is_control_move As System.Windows.Forms.CheckBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Public WithEvents Button41 As System.Windows.Forms.Button
    Public WithEvents Button35 As System.Windows.Forms.Button
    Public WithEvents is_control_right_id As System.Windows.Forms.TextBox
    Public WithEvents is_control_left_id As System.Windows.Forms.TextBox
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Public WithEvents Button43 As System.Windows.Forms.Button
    Public WithEvents is_now_link_style As System.Windows.Forms.RichTextBox
    Public WithEvents word As ICSharpCode.TextEditor.TextEditorControl
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Public WithEvents html_last As ICSharpCode.TextEditor.TextEditorControl
    Public WithEvents html_pre As ICSharpCode.TextEditor.TextEditorControl
    Public WithEvents Button51 As System.Windows.Forms.Button
    Public WithEvents Button50 As System.Windows.Forms.Button
    Public WithEvents vedio_field_path As System.Windows.Forms.ComboBox
    Public WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Public WithEvents is_scroll_style As System.Windows.Forms.ListBox
    Friend WithEvents TabPage特效1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents Special_effects_content As System.Windows.Forms.TextBox
    Public WithEvents Special_effects As System.Windows.Forms.TextBox
    Public WithEvents Special_effects1 As System.Windows.Forms.RadioButton
    Public WithEvents Special_effects0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Public WithEvents ajax_auto_refresh_time As System.Windows.Forms.NumericUpDown
    Public WithEvents ajax_auto_refresh As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage补充样式 As System.Windows.Forms.TabPage
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents css_other As ICSharpCode.TextEditor.TextEditorControl
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Public WithEvents link_from_function As System.Windows.Forms.CheckBox
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Public WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents is_button As System.Windows.Forms.RadioButton
    Public WithEvents is_textbox_jsdate As System.Windows.Forms.CheckBox
    Friend WithEvents pic_swf_switch As System.Windows.Forms.PictureBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Public WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Public WithEvents link_active_other_css As System.Windows.Forms.TextBox
    Public WithEvents link_hover_other_css As System.Windows.Forms.TextBox
    Public WithEvents link_visited_other_css As System.Windows.Forms.TextBox
    Public WithEvents link_normal_other_css As System.Windows.Forms.TextBox
    Public WithEvents include_file As uc_file_select
    Public WithEvents data_link As uc_file_select

End Class
