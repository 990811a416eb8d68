<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class systemSet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ' Load guard: False while systemSet_Load fills the controls, so create_links/create_body stay inert.
    Private init As Boolean

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(systemSet))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.rb_gif = New System.Windows.Forms.RadioButton()
        Me.rb_jpg = New System.Windows.Forms.RadioButton()
        Me.rb_png = New System.Windows.Forms.RadioButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.rb_in_div = New System.Windows.Forms.RadioButton()
        Me.rb_in_images = New System.Windows.Forms.RadioButton()
        Me.rb_in_file = New System.Windows.Forms.RadioButton()
        Me.rb_in_css = New System.Windows.Forms.RadioButton()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.css_body_create = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.background_repeat = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.background_image = New System.Windows.Forms.TextBox()
        Me.background_position = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.css_body = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ul_li_no_name = New System.Windows.Forms.CheckBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_site_path = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.rb_gb2312 = New System.Windows.Forms.RadioButton()
        Me.rb_utf8 = New System.Windows.Forms.RadioButton()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.分类 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.值 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.name_value = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage基本设置 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.css_sprite = New System.Windows.Forms.CheckBox()
        Me.site_url = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.out_path = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.path_is_absolute = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.css_file = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPage页头设置 = New System.Windows.Forms.TabPage()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.description = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.keyword = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage页面设置 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.font_family = New System.Windows.Forms.ComboBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.img_auto_size_bg_color = New welvidor.uc_select_color()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_bgcolor = New welvidor.uc_select_color()
        Me.txt_fontcolor = New welvidor.uc_select_color()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage超链接样式 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.css_links = New System.Windows.Forms.TextBox()
        Me.css_link_create = New System.Windows.Forms.CheckBox()
        Me.text_decoration = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.link_active = New welvidor.uc_select_color()
        Me.link_visited = New welvidor.uc_select_color()
        Me.link_hover = New welvidor.uc_select_color()
        Me.link_normal = New welvidor.uc_select_color()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage脚本 = New System.Windows.Forms.TabPage()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.ie6_png = New System.Windows.Forms.CheckBox()
        Me.pre_load_pics = New System.Windows.Forms.TextBox()
        Me.js_file = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage常用名称设置 = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.name_type = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage系统模板 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabPage其它设置 = New System.Windows.Forms.TabPage()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.html_include2 = New System.Windows.Forms.RadioButton()
        Me.html_include1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.edit_pic_software = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.color_li = New welvidor.uc_select_color()
        Me.color_ul = New welvidor.uc_select_color()
        Me.color_cut_normal = New welvidor.uc_select_color()
        Me.color_cut = New welvidor.uc_select_color()
        Me.color_help_line = New welvidor.uc_select_color()
        Me.color_cut_selected = New welvidor.uc_select_color()
        Me.color_area_select = New welvidor.uc_select_color()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage基本设置.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage页头设置.SuspendLayout()
        Me.TabPage页面设置.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage超链接样式.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage脚本.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage常用名称设置.SuspendLayout()
        Me.TabPage系统模板.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage其它设置.SuspendLayout()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(398, 394)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(278, 394)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Confirm"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.rb_gif)
        Me.GroupBox2.Controls.Add(Me.rb_jpg)
        Me.GroupBox2.Controls.Add(Me.rb_png)
        Me.GroupBox2.Location = New System.Drawing.Point(300, 163)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(401, 56)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Image's Format"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "The Exported Image's Format")
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(99, 1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(11, 14)
        Me.Label41.TabIndex = 116
        Me.Label41.Text = "*"
        '
        'rb_gif
        '
        Me.rb_gif.AutoSize = True
        Me.rb_gif.Location = New System.Drawing.Point(81, 23)
        Me.rb_gif.Name = "rb_gif"
        Me.rb_gif.Size = New System.Drawing.Size(41, 18)
        Me.rb_gif.TabIndex = 6
        Me.rb_gif.Text = "GIF"
        Me.rb_gif.UseVisualStyleBackColor = True
        '
        'rb_jpg
        '
        Me.rb_jpg.AutoSize = True
        Me.rb_jpg.Checked = True
        Me.rb_jpg.Location = New System.Drawing.Point(11, 23)
        Me.rb_jpg.Name = "rb_jpg"
        Me.rb_jpg.Size = New System.Drawing.Size(44, 18)
        Me.rb_jpg.TabIndex = 5
        Me.rb_jpg.TabStop = True
        Me.rb_jpg.Text = "JPG"
        Me.rb_jpg.UseVisualStyleBackColor = True
        '
        'rb_png
        '
        Me.rb_png.AutoSize = True
        Me.rb_png.Location = New System.Drawing.Point(151, 23)
        Me.rb_png.Name = "rb_png"
        Me.rb_png.Size = New System.Drawing.Size(46, 18)
        Me.rb_png.TabIndex = 7
        Me.rb_png.Text = "PNG"
        Me.rb_png.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox6.Location = New System.Drawing.Point(383, 161)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox6, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The exported image will be in the format you select from the below options.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox6.TabIndex = 113
        Me.PictureBox6.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.rb_in_div)
        Me.GroupBox1.Controls.Add(Me.rb_in_images)
        Me.GroupBox1.Controls.Add(Me.rb_in_file)
        Me.GroupBox1.Controls.Add(Me.rb_in_css)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 163)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(258, 107)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Style Location:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(98, 1)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(11, 14)
        Me.Label40.TabIndex = 116
        Me.Label40.Text = "*"
        '
        'rb_in_div
        '
        Me.rb_in_div.AutoSize = True
        Me.rb_in_div.Location = New System.Drawing.Point(179, 77)
        Me.rb_in_div.Name = "rb_in_div"
        Me.rb_in_div.Size = New System.Drawing.Size(53, 18)
        Me.rb_in_div.TabIndex = 4
        Me.rb_in_div.Text = "In DIV"
        Me.rb_in_div.UseVisualStyleBackColor = True
        '
        'rb_in_images
        '
        Me.rb_in_images.AutoSize = True
        Me.rb_in_images.Location = New System.Drawing.Point(17, 50)
        Me.rb_in_images.Name = "rb_in_images"
        Me.rb_in_images.Size = New System.Drawing.Size(115, 18)
        Me.rb_in_images.TabIndex = 2
        Me.rb_in_images.Text = "In the Image Folder"
        Me.rb_in_images.UseVisualStyleBackColor = True
        '
        'rb_in_file
        '
        Me.rb_in_file.AutoSize = True
        Me.rb_in_file.Checked = True
        Me.rb_in_file.Location = New System.Drawing.Point(17, 23)
        Me.rb_in_file.Name = "rb_in_file"
        Me.rb_in_file.Size = New System.Drawing.Size(55, 18)
        Me.rb_in_file.TabIndex = 1
        Me.rb_in_file.TabStop = True
        Me.rb_in_file.Text = "In File "
        Me.rb_in_file.UseVisualStyleBackColor = True
        '
        'rb_in_css
        '
        Me.rb_in_css.AutoSize = True
        Me.rb_in_css.Location = New System.Drawing.Point(17, 77)
        Me.rb_in_css.Name = "rb_in_css"
        Me.rb_in_css.Size = New System.Drawing.Size(122, 18)
        Me.rb_in_css.TabIndex = 3
        Me.rb_in_css.Text = "In the CSS Directory"
        Me.rb_in_css.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox5.Location = New System.Drawing.Point(118, 161)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox5, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select a way from the below options to locate the style codes (View the differ" & _
                    "ences among the below options)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox5.TabIndex = 113
        Me.PictureBox5.TabStop = False
        '
        'css_body_create
        '
        Me.css_body_create.AutoSize = True
        Me.css_body_create.Checked = True
        Me.css_body_create.CheckState = System.Windows.Forms.CheckState.Checked
        Me.css_body_create.Location = New System.Drawing.Point(21, 26)
        Me.css_body_create.Name = "css_body_create"
        Me.css_body_create.Size = New System.Drawing.Size(132, 18)
        Me.css_body_create.TabIndex = 41
        Me.css_body_create.Text = "Generate Body Styles"
        Me.css_body_create.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.AutoSize = True
        Me.Button12.Location = New System.Drawing.Point(282, 108)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(69, 25)
        Me.Button12.TabIndex = 40
        Me.Button12.Text = "From File"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.AutoSize = True
        Me.Button11.Location = New System.Drawing.Point(352, 108)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(47, 25)
        Me.Button11.TabIndex = 39
        Me.Button11.Text = "Clear"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'background_repeat
        '
        Me.background_repeat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.background_repeat.FormattingEnabled = True
        Me.background_repeat.Items.AddRange(New Object() {"--Select--", "no-repeat", "repeat", "repeat-x", "repeat-y"})
        Me.background_repeat.Location = New System.Drawing.Point(129, 168)
        Me.background_repeat.Name = "background_repeat"
        Me.background_repeat.Size = New System.Drawing.Size(151, 22)
        Me.background_repeat.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 14)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Background Repeat:"
        '
        'background_image
        '
        Me.background_image.Location = New System.Drawing.Point(129, 110)
        Me.background_image.Name = "background_image"
        Me.background_image.Size = New System.Drawing.Size(151, 20)
        Me.background_image.TabIndex = 33
        '
        'background_position
        '
        Me.background_position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.background_position.FormattingEnabled = True
        Me.background_position.Items.AddRange(New Object() {"--Select--", "left", "center", "right", "top", "bottom"})
        Me.background_position.Location = New System.Drawing.Point(129, 140)
        Me.background_position.Name = "background_position"
        Me.background_position.Size = New System.Drawing.Size(151, 22)
        Me.background_position.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 14)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Background Image:"
        '
        'css_body
        '
        Me.css_body.Location = New System.Drawing.Point(23, 198)
        Me.css_body.Multiline = True
        Me.css_body.Name = "css_body"
        Me.css_body.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.css_body.Size = New System.Drawing.Size(684, 93)
        Me.css_body.TabIndex = 4
        Me.css_body.Text = "body{" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "font-size: 12px;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "font-fa" & _
            "mily: Arial,Arial;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "margin" & _
            ":0px;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(9) & "padding:0px;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Background Color:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Font Color:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 14)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Background Position:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ul_li_no_name)
        Me.GroupBox4.Location = New System.Drawing.Point(300, 225)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(401, 45)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Style Mode"
        '
        'ul_li_no_name
        '
        Me.ul_li_no_name.AutoSize = True
        Me.ul_li_no_name.Location = New System.Drawing.Point(11, 20)
        Me.ul_li_no_name.Name = "ul_li_no_name"
        Me.ul_li_no_name.Size = New System.Drawing.Size(195, 18)
        Me.SuperTooltip1.SetSuperTooltip(Me.ul_li_no_name, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to use ul, li without using id and class. (View the differences bet" & _
                    "ween these two options)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.ul_li_no_name.TabIndex = 8
        Me.ul_li_no_name.Text = "Use ul, li without using id and class"
        Me.ul_li_no_name.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox9.Location = New System.Drawing.Point(364, 223)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox9, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to use ul, li without using id and class. (View the differences bet" & _
                    "ween these two options)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox9.TabIndex = 114
        Me.PictureBox9.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 14)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Website Root Directory:"
        '
        'txt_site_path
        '
        Me.txt_site_path.Location = New System.Drawing.Point(158, 15)
        Me.txt_site_path.Name = "txt_site_path"
        Me.txt_site_path.Size = New System.Drawing.Size(472, 20)
        Me.txt_site_path.TabIndex = 17
        '
        'Button8
        '
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(631, 14)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 22)
        Me.Button8.TabIndex = 42
        Me.Button8.Text = "Select"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.rb_gb2312)
        Me.GroupBox6.Controls.Add(Me.rb_utf8)
        Me.GroupBox6.Location = New System.Drawing.Point(36, 110)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(210, 43)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "File Encoding"
        Me.ToolTip1.SetToolTip(Me.GroupBox6, "The Encoding of the Exported File")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Red
        Me.Label39.Location = New System.Drawing.Point(89, 2)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(11, 14)
        Me.Label39.TabIndex = 115
        Me.Label39.Text = "*"
        '
        'rb_gb2312
        '
        Me.rb_gb2312.AutoSize = True
        Me.rb_gb2312.Location = New System.Drawing.Point(104, 20)
        Me.rb_gb2312.Name = "rb_gb2312"
        Me.rb_gb2312.Size = New System.Drawing.Size(64, 18)
        Me.rb_gb2312.TabIndex = 8
        Me.rb_gb2312.Text = "GB2312"
        Me.rb_gb2312.UseVisualStyleBackColor = True
        '
        'rb_utf8
        '
        Me.rb_utf8.AutoSize = True
        Me.rb_utf8.Checked = True
        Me.rb_utf8.Location = New System.Drawing.Point(17, 20)
        Me.rb_utf8.Name = "rb_utf8"
        Me.rb_utf8.Size = New System.Drawing.Size(54, 18)
        Me.rb_utf8.TabIndex = 7
        Me.rb_utf8.TabStop = True
        Me.rb_utf8.Text = "UTF-8"
        Me.rb_utf8.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox4.Location = New System.Drawing.Point(110, 108)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox4, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select a file encoding for your webpage (View the differences between UTF-8 and" & _
                    " GB2312)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox4.TabIndex = 113
        Me.PictureBox4.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.分类, Me.值})
        Me.DataGridView1.Location = New System.Drawing.Point(3, 46)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(730, 269)
        Me.DataGridView1.TabIndex = 8
        '
        'id
        '
        Me.id.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "No."
        Me.id.Name = "id"
        Me.id.Width = 48
        '
        '分类
        '
        Me.分类.DataPropertyName = "type"
        Me.分类.HeaderText = "Classification "
        Me.分类.Name = "分类"
        Me.分类.Width = 200
        '
        '值
        '
        Me.值.DataPropertyName = "value"
        Me.值.HeaderText = "Name"
        Me.值.Name = "值"
        Me.值.Width = 200
        '
        'name_value
        '
        Me.name_value.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.name_value.Location = New System.Drawing.Point(200, 321)
        Me.name_value.Name = "name_value"
        Me.name_value.Size = New System.Drawing.Size(172, 20)
        Me.name_value.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(163, 324)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 14)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Name"
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.AutoSize = True
        Me.Button10.Location = New System.Drawing.Point(457, 319)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(39, 25)
        Me.Button10.TabIndex = 3
        Me.Button10.Text = "Del"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.AutoSize = True
        Me.Button9.Location = New System.Drawing.Point(413, 319)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(44, 25)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Save"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage基本设置)
        Me.TabControl1.Controls.Add(Me.TabPage页头设置)
        Me.TabControl1.Controls.Add(Me.TabPage页面设置)
        Me.TabControl1.Controls.Add(Me.TabPage超链接样式)
        Me.TabControl1.Controls.Add(Me.TabPage脚本)
        Me.TabControl1.Controls.Add(Me.TabPage常用名称设置)
        Me.TabControl1.Controls.Add(Me.TabPage系统模板)
        Me.TabControl1.Controls.Add(Me.TabPage其它设置)
        Me.TabControl1.Location = New System.Drawing.Point(4, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(744, 375)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage基本设置
        '
        Me.TabPage基本设置.Controls.Add(Me.PictureBox2)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox7)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox9)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox3)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox6)
        Me.TabPage基本设置.Controls.Add(Me.Label38)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox5)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox4)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox8)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox1)
        Me.TabPage基本设置.Controls.Add(Me.PictureBox13)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox11)
        Me.TabPage基本设置.Controls.Add(Me.site_url)
        Me.TabPage基本设置.Controls.Add(Me.Label32)
        Me.TabPage基本设置.Controls.Add(Me.out_path)
        Me.TabPage基本设置.Controls.Add(Me.Label31)
        Me.TabPage基本设置.Controls.Add(Me.Button24)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox10)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox7)
        Me.TabPage基本设置.Controls.Add(Me.txt_site_path)
        Me.TabPage基本设置.Controls.Add(Me.Label3)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox6)
        Me.TabPage基本设置.Controls.Add(Me.Button8)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox4)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox1)
        Me.TabPage基本设置.Controls.Add(Me.GroupBox2)
        Me.TabPage基本设置.Controls.Add(Me.Label37)
        Me.TabPage基本设置.Location = New System.Drawing.Point(4, 23)
        Me.TabPage基本设置.Name = "TabPage基本设置"
        Me.TabPage基本设置.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage基本设置.Size = New System.Drawing.Size(736, 348)
        Me.TabPage基本设置.TabIndex = 0
        Me.TabPage基本设置.Text = "Basic"
        Me.ToolTip1.SetToolTip(Me.TabPage基本设置, "Basic Settings")
        Me.TabPage基本设置.ToolTipText = "Basic Settings"
        Me.TabPage基本设置.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox2.Location = New System.Drawing.Point(546, 108)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox2, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to use CSS Sprites to combine the sporadic web graphics of your we" & _
                    "bpage into ONE web graphic, this function will make your webpage load faster. (V" & _
                    "iew what CSS Sprites is)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox2.TabIndex = 112
        Me.PictureBox2.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox7.Location = New System.Drawing.Point(179, 278)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox7, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click the ""Select"" button below to select an existing CSS file from the folder w" & _
                    "here your site is saved and use it as the CSS file of your current webpage, view" & _
                    " when and how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox7.TabIndex = 113
        Me.PictureBox7.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox3.Location = New System.Drawing.Point(290, 107)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox3, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to use absolute path while untick the box to use relative path (Vie" & _
                    "w the differences between absolute path and relative path)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox3.TabIndex = 112
        Me.PictureBox3.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(147, 47)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(11, 14)
        Me.Label38.TabIndex = 114
        Me.Label38.Text = "*"
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox8.Location = New System.Drawing.Point(632, 75)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox8, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "By filling this filed, the software will generate <base href= ‘’> tag.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox8.TabIndex = 112
        Me.PictureBox8.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox1.Location = New System.Drawing.Point(683, 47)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox1.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox1.TabIndex = 111
        Me.PictureBox1.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox13.Location = New System.Drawing.Point(683, 18)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox13, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select a folder or create a new folder and this folder will be set as your webs" & _
                    "ite root directory where your website will be saved.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox13.TabIndex = 110
        Me.PictureBox13.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox11.Controls.Add(Me.css_sprite)
        Me.GroupBox11.Location = New System.Drawing.Point(477, 110)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(223, 43)
        Me.GroupBox11.TabIndex = 53
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "CSS Sprites"
        '
        'css_sprite
        '
        Me.css_sprite.AutoSize = True
        Me.css_sprite.Location = New System.Drawing.Point(9, 19)
        Me.css_sprite.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.css_sprite.Name = "css_sprite"
        Me.css_sprite.Size = New System.Drawing.Size(173, 18)
        Me.css_sprite.TabIndex = 49
        Me.css_sprite.Text = "Combine Images (CSS Sprites)"
        Me.css_sprite.UseVisualStyleBackColor = True
        '
        'site_url
        '
        Me.site_url.Location = New System.Drawing.Point(158, 73)
        Me.site_url.Name = "site_url"
        Me.site_url.Size = New System.Drawing.Size(472, 20)
        Me.site_url.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.site_url, "By filling this filed, the software will generate <base href= ‘’> tag.")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(99, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 14)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "Site URL:"
        '
        'out_path
        '
        Me.out_path.Location = New System.Drawing.Point(158, 44)
        Me.out_path.Name = "out_path"
        Me.out_path.Size = New System.Drawing.Size(472, 20)
        Me.out_path.TabIndex = 47
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(62, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 14)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "Export Directory:"
        '
        'Button24
        '
        Me.Button24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button24.Location = New System.Drawing.Point(631, 43)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(50, 22)
        Me.Button24.TabIndex = 48
        Me.Button24.Text = "Select"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.path_is_absolute)
        Me.GroupBox10.Location = New System.Drawing.Point(258, 110)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(207, 43)
        Me.GroupBox10.TabIndex = 45
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Path"
        '
        'path_is_absolute
        '
        Me.path_is_absolute.AutoSize = True
        Me.path_is_absolute.Location = New System.Drawing.Point(11, 18)
        Me.path_is_absolute.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.path_is_absolute.Name = "path_is_absolute"
        Me.path_is_absolute.Size = New System.Drawing.Size(114, 18)
        Me.path_is_absolute.TabIndex = 49
        Me.path_is_absolute.Text = "Use Absolute Path"
        Me.path_is_absolute.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button3)
        Me.GroupBox7.Controls.Add(Me.Button13)
        Me.GroupBox7.Controls.Add(Me.css_file)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Location = New System.Drawing.Point(36, 279)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(665, 54)
        Me.GroupBox7.TabIndex = 44
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Link to External Style Sheet"
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Location = New System.Drawing.Point(593, 21)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 24)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.AutoSize = True
        Me.Button13.Location = New System.Drawing.Point(540, 21)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(51, 24)
        Me.Button13.TabIndex = 11
        Me.Button13.Text = "Select"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'css_file
        '
        Me.css_file.Location = New System.Drawing.Point(84, 23)
        Me.css_file.Name = "css_file"
        Me.css_file.Size = New System.Drawing.Size(452, 20)
        Me.css_file.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 14)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Css File Path:"
        Me.ToolTip1.SetToolTip(Me.Label9, "The location of the style sheet")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(147, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(11, 14)
        Me.Label37.TabIndex = 113
        Me.Label37.Text = "*"
        '
        'TabPage页头设置
        '
        Me.TabPage页头设置.Controls.Add(Me.Button23)
        Me.TabPage页头设置.Controls.Add(Me.Button21)
        Me.TabPage页头设置.Controls.Add(Me.Button22)
        Me.TabPage页头设置.Controls.Add(Me.Button19)
        Me.TabPage页头设置.Controls.Add(Me.Button20)
        Me.TabPage页头设置.Controls.Add(Me.Button18)
        Me.TabPage页头设置.Controls.Add(Me.Button17)
        Me.TabPage页头设置.Controls.Add(Me.description)
        Me.TabPage页头设置.Controls.Add(Me.Label23)
        Me.TabPage页头设置.Controls.Add(Me.keyword)
        Me.TabPage页头设置.Controls.Add(Me.Label22)
        Me.TabPage页头设置.Controls.Add(Me.title)
        Me.TabPage页头设置.Controls.Add(Me.Label21)
        Me.TabPage页头设置.Location = New System.Drawing.Point(4, 23)
        Me.TabPage页头设置.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage页头设置.Name = "TabPage页头设置"
        Me.TabPage页头设置.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage页头设置.Size = New System.Drawing.Size(736, 348)
        Me.TabPage页头设置.TabIndex = 5
        Me.TabPage页头设置.Text = "Head"
        Me.ToolTip1.SetToolTip(Me.TabPage页头设置, "Head Settings")
        Me.TabPage页头设置.ToolTipText = "Head Settings"
        Me.TabPage页头设置.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.AutoSize = True
        Me.Button23.Location = New System.Drawing.Point(109, 311)
        Me.Button23.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(153, 25)
        Me.Button23.TabIndex = 12
        Me.Button23.Text = "Fill Them with Template"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.AutoSize = True
        Me.Button21.Location = New System.Drawing.Point(670, 200)
        Me.Button21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(47, 25)
        Me.Button21.TabIndex = 11
        Me.Button21.Text = "Clear"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.AutoSize = True
        Me.Button22.Location = New System.Drawing.Point(566, 200)
        Me.Button22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(103, 25)
        Me.Button22.TabIndex = 10
        Me.Button22.Text = "From Database"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.AutoSize = True
        Me.Button19.Location = New System.Drawing.Point(670, 110)
        Me.Button19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(47, 25)
        Me.Button19.TabIndex = 9
        Me.Button19.Text = "Clear"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.AutoSize = True
        Me.Button20.Location = New System.Drawing.Point(566, 110)
        Me.Button20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(103, 25)
        Me.Button20.TabIndex = 8
        Me.Button20.Text = "From Database"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.AutoSize = True
        Me.Button18.Location = New System.Drawing.Point(670, 21)
        Me.Button18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(47, 25)
        Me.Button18.TabIndex = 7
        Me.Button18.Text = "Clear"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.AutoSize = True
        Me.Button17.Location = New System.Drawing.Point(566, 21)
        Me.Button17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(103, 25)
        Me.Button17.TabIndex = 6
        Me.Button17.Text = "From Database"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'description
        '
        Me.description.Location = New System.Drawing.Point(109, 200)
        Me.description.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.description.Multiline = True
        Me.description.Name = "description"
        Me.description.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.description.Size = New System.Drawing.Size(452, 107)
        Me.description.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(32, 200)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 14)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Description:"
        '
        'keyword
        '
        Me.keyword.Location = New System.Drawing.Point(109, 110)
        Me.keyword.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.keyword.Multiline = True
        Me.keyword.Name = "keyword"
        Me.keyword.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.keyword.Size = New System.Drawing.Size(452, 84)
        Me.keyword.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(32, 110)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 14)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Keywords:"
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(109, 21)
        Me.title.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.title.Multiline = True
        Me.title.Name = "title"
        Me.title.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.title.Size = New System.Drawing.Size(452, 84)
        Me.title.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(32, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 14)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Title:"
        '
        'TabPage页面设置
        '
        Me.TabPage页面设置.Controls.Add(Me.GroupBox5)
        Me.TabPage页面设置.Location = New System.Drawing.Point(4, 23)
        Me.TabPage页面设置.Name = "TabPage页面设置"
        Me.TabPage页面设置.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage页面设置.Size = New System.Drawing.Size(736, 348)
        Me.TabPage页面设置.TabIndex = 1
        Me.TabPage页面设置.Text = "Body"
        Me.ToolTip1.SetToolTip(Me.TabPage页面设置, "Body Settings")
        Me.TabPage页面设置.ToolTipText = "Body Settings"
        Me.TabPage页面设置.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox5.Controls.Add(Me.PictureBox19)
        Me.GroupBox5.Controls.Add(Me.PictureBox18)
        Me.GroupBox5.Controls.Add(Me.PictureBox17)
        Me.GroupBox5.Controls.Add(Me.PictureBox16)
        Me.GroupBox5.Controls.Add(Me.PictureBox15)
        Me.GroupBox5.Controls.Add(Me.PictureBox14)
        Me.GroupBox5.Controls.Add(Me.PictureBox12)
        Me.GroupBox5.Controls.Add(Me.PictureBox11)
        Me.GroupBox5.Controls.Add(Me.PictureBox10)
        Me.GroupBox5.Controls.Add(Me.font_family)
        Me.GroupBox5.Controls.Add(Me.Label128)
        Me.GroupBox5.Controls.Add(Me.img_auto_size_bg_color)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.font_size)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.txt_bgcolor)
        Me.GroupBox5.Controls.Add(Me.txt_fontcolor)
        Me.GroupBox5.Controls.Add(Me.css_body_create)
        Me.GroupBox5.Controls.Add(Me.Button12)
        Me.GroupBox5.Controls.Add(Me.Button11)
        Me.GroupBox5.Controls.Add(Me.background_repeat)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.background_image)
        Me.GroupBox5.Controls.Add(Me.background_position)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.css_body)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(730, 342)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Body"
        '
        'PictureBox19
        '
        Me.PictureBox19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox19.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox19.Location = New System.Drawing.Point(331, 300)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox19, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to select a background color for the auto-size image (View how " & _
                    "to do this >>)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox19.TabIndex = 119
        Me.PictureBox19.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox18.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox18.Location = New System.Drawing.Point(556, 57)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox18, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to set the font size for your webpage.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox18.TabIndex = 118
        Me.PictureBox18.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox17.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox17.Location = New System.Drawing.Point(687, 86)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox17, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select the font types for your webpage.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox17.TabIndex = 117
        Me.PictureBox17.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox16.Location = New System.Drawing.Point(400, 112)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox16, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Simply click the ""From File"" button to select an image from the folder where you" & _
                    "r site saved to use this image as the background image for your webpage.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox16.TabIndex = 116
        Me.PictureBox16.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox15.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox15.Location = New System.Drawing.Point(250, 59)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox15, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to select a font color for your webpage.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox15.TabIndex = 115
        Me.PictureBox15.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox14.Location = New System.Drawing.Point(250, 86)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox14, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to select a background color for your webpage", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox14.TabIndex = 114
        Me.PictureBox14.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox12.Location = New System.Drawing.Point(282, 173)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox12, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to set the background repeat attributes (View how to do this >>" & _
                    ")", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox12.TabIndex = 113
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox11.Location = New System.Drawing.Point(282, 143)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox11, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Use this option to set the background position (View how to do this >>)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox11.TabIndex = 112
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox10.Location = New System.Drawing.Point(150, 26)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox10, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box then the software will help you automatically generate body style. " & _
                    "Alternatively, you can manually set the body style through the below options (Rec" & _
                    "ommended to advanced users)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox10.TabIndex = 111
        Me.PictureBox10.TabStop = False
        '
        'font_family
        '
        Me.font_family.FormattingEnabled = True
        Me.font_family.Items.AddRange(New Object() {"", "Arial, Helvetica", "Arial, Geneva", "Arial, 'Times New Romanl', Times, serif", "'Courier New', Courier, monospace", "Tahoma, Geneva", "'Trebuchet MS', Arial, Helvetica", "'Arial Black', Gadget"})
        Me.font_family.Location = New System.Drawing.Point(493, 83)
        Me.font_family.Name = "font_family"
        Me.font_family.Size = New System.Drawing.Size(191, 22)
        Me.font_family.TabIndex = 92
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(426, 85)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(64, 14)
        Me.Label128.TabIndex = 91
        Me.Label128.Text = "Font Famliy:"
        '
        'img_auto_size_bg_color
        '
        Me.img_auto_size_bg_color.AutoSize = True
        Me.img_auto_size_bg_color.color = ""
        Me.img_auto_size_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.img_auto_size_bg_color.Location = New System.Drawing.Point(209, 298)
        Me.img_auto_size_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.img_auto_size_bg_color.Name = "img_auto_size_bg_color"
        Me.img_auto_size_bg_color.Size = New System.Drawing.Size(121, 21)
        Me.img_auto_size_bg_color.TabIndex = 48
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(23, 302)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(185, 14)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Auto-size Image's Background Color:"
        '
        'font_size
        '
        Me.font_size.Location = New System.Drawing.Point(492, 56)
        Me.font_size.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.font_size.Name = "font_size"
        Me.font_size.Size = New System.Drawing.Size(40, 20)
        Me.font_size.TabIndex = 45
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(426, 59)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 14)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Font Size:"
        '
        'txt_bgcolor
        '
        Me.txt_bgcolor.AutoSize = True
        Me.txt_bgcolor.color = ""
        Me.txt_bgcolor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.txt_bgcolor.Location = New System.Drawing.Point(129, 83)
        Me.txt_bgcolor.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_bgcolor.Name = "txt_bgcolor"
        Me.txt_bgcolor.Size = New System.Drawing.Size(121, 21)
        Me.txt_bgcolor.TabIndex = 43
        '
        'txt_fontcolor
        '
        Me.txt_fontcolor.AutoSize = True
        Me.txt_fontcolor.color = ""
        Me.txt_fontcolor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.txt_fontcolor.Location = New System.Drawing.Point(129, 56)
        Me.txt_fontcolor.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_fontcolor.Name = "txt_fontcolor"
        Me.txt_fontcolor.Size = New System.Drawing.Size(121, 21)
        Me.txt_fontcolor.TabIndex = 42
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(531, 59)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(19, 14)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "px"
        '
        'TabPage超链接样式
        '
        Me.TabPage超链接样式.Controls.Add(Me.GroupBox3)
        Me.TabPage超链接样式.Location = New System.Drawing.Point(4, 23)
        Me.TabPage超链接样式.Name = "TabPage超链接样式"
        Me.TabPage超链接样式.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage超链接样式.Size = New System.Drawing.Size(736, 348)
        Me.TabPage超链接样式.TabIndex = 3
        Me.TabPage超链接样式.Text = "Hyperlink"
        Me.ToolTip1.SetToolTip(Me.TabPage超链接样式, "Hyperlink Style Settings")
        Me.TabPage超链接样式.ToolTipText = "Hyperlink Style Settings"
        Me.TabPage超链接样式.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox25)
        Me.GroupBox3.Controls.Add(Me.PictureBox24)
        Me.GroupBox3.Controls.Add(Me.PictureBox23)
        Me.GroupBox3.Controls.Add(Me.PictureBox22)
        Me.GroupBox3.Controls.Add(Me.PictureBox21)
        Me.GroupBox3.Controls.Add(Me.PictureBox20)
        Me.GroupBox3.Controls.Add(Me.css_links)
        Me.GroupBox3.Controls.Add(Me.css_link_create)
        Me.GroupBox3.Controls.Add(Me.text_decoration)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.link_active)
        Me.GroupBox3.Controls.Add(Me.link_visited)
        Me.GroupBox3.Controls.Add(Me.link_hover)
        Me.GroupBox3.Controls.Add(Me.link_normal)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(730, 342)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hyperlink Style Settings "
        '
        'PictureBox25
        '
        Me.PictureBox25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox25.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox25.Location = New System.Drawing.Point(284, 59)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox25, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option to select a color for your webpage’s link", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox25.TabIndex = 117
        Me.PictureBox25.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox24.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox24.Location = New System.Drawing.Point(284, 85)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox24, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option to select a hover link color (the color when the mouse hovers " & _
                    "over the link)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox24.TabIndex = 116
        Me.PictureBox24.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox23.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox23.Location = New System.Drawing.Point(284, 116)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox23, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option to select a visited link color (the color when you have clicke" & _
                    "d or visited the link)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox23.TabIndex = 115
        Me.PictureBox23.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox22.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox22.Location = New System.Drawing.Point(676, 173)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox22, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select a underline decoration from the drop-down list", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox22.TabIndex = 114
        Me.PictureBox22.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox21.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox21.Location = New System.Drawing.Point(284, 144)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox21, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option to select an active link color (the color the moment the link " & _
                    "is clicked)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox21.TabIndex = 113
        Me.PictureBox21.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox20.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox20.Location = New System.Drawing.Point(213, 35)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox20, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box then the software will help you automatically generate hyperlink s" & _
                    "tyles. Alternatively, you can manually set the hyperlink styles through the belo" & _
                    "w options (Recommended to advanced users)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox20.TabIndex = 112
        Me.PictureBox20.TabStop = False
        '
        'css_links
        '
        Me.css_links.Location = New System.Drawing.Point(61, 197)
        Me.css_links.Multiline = True
        Me.css_links.Name = "css_links"
        Me.css_links.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.css_links.Size = New System.Drawing.Size(610, 111)
        Me.css_links.TabIndex = 43
        Me.css_links.Text = resources.GetString("css_links.Text")
        '
        'css_link_create
        '
        Me.css_link_create.AutoSize = True
        Me.css_link_create.Checked = True
        Me.css_link_create.CheckState = System.Windows.Forms.CheckState.Checked
        Me.css_link_create.Location = New System.Drawing.Point(61, 35)
        Me.css_link_create.Name = "css_link_create"
        Me.css_link_create.Size = New System.Drawing.Size(151, 18)
        Me.css_link_create.TabIndex = 42
        Me.css_link_create.Text = "Generate Hyperlink Styles"
        Me.css_link_create.UseVisualStyleBackColor = True
        '
        'text_decoration
        '
        Me.text_decoration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.text_decoration.FormattingEnabled = True
        Me.text_decoration.Items.AddRange(New Object() {"Default", "Always with Underline", "Always without Underline", "Display Underline only when the Mouse Hovers over It", "Hide Underline only when the Mouse Hovers over It"})
        Me.text_decoration.Location = New System.Drawing.Point(160, 170)
        Me.text_decoration.Name = "text_decoration"
        Me.text_decoration.Size = New System.Drawing.Size(511, 22)
        Me.text_decoration.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(59, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 14)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Underline Style:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(59, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 14)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Active Color:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(59, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 14)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Hover Color:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(59, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 14)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Normal Color:"
        '
        'link_active
        '
        Me.link_active.AutoSize = True
        Me.link_active.color = ""
        Me.link_active.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_active.Location = New System.Drawing.Point(160, 142)
        Me.link_active.Margin = New System.Windows.Forms.Padding(0)
        Me.link_active.Name = "link_active"
        Me.link_active.Size = New System.Drawing.Size(121, 21)
        Me.link_active.TabIndex = 47
        '
        'link_visited
        '
        Me.link_visited.AutoSize = True
        Me.link_visited.color = ""
        Me.link_visited.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_visited.Location = New System.Drawing.Point(160, 114)
        Me.link_visited.Margin = New System.Windows.Forms.Padding(0)
        Me.link_visited.Name = "link_visited"
        Me.link_visited.Size = New System.Drawing.Size(121, 21)
        Me.link_visited.TabIndex = 46
        '
        'link_hover
        '
        Me.link_hover.AutoSize = True
        Me.link_hover.color = ""
        Me.link_hover.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_hover.Location = New System.Drawing.Point(160, 83)
        Me.link_hover.Margin = New System.Windows.Forms.Padding(0)
        Me.link_hover.Name = "link_hover"
        Me.link_hover.Size = New System.Drawing.Size(121, 24)
        Me.link_hover.TabIndex = 45
        '
        'link_normal
        '
        Me.link_normal.AutoSize = True
        Me.link_normal.color = ""
        Me.link_normal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_normal.Location = New System.Drawing.Point(160, 55)
        Me.link_normal.Margin = New System.Windows.Forms.Padding(0)
        Me.link_normal.Name = "link_normal"
        Me.link_normal.Size = New System.Drawing.Size(121, 21)
        Me.link_normal.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(59, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 14)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Visited Color:"
        '
        'TabPage脚本
        '
        Me.TabPage脚本.Controls.Add(Me.PictureBox28)
        Me.TabPage脚本.Controls.Add(Me.PictureBox27)
        Me.TabPage脚本.Controls.Add(Me.PictureBox26)
        Me.TabPage脚本.Controls.Add(Me.ie6_png)
        Me.TabPage脚本.Controls.Add(Me.pre_load_pics)
        Me.TabPage脚本.Controls.Add(Me.js_file)
        Me.TabPage脚本.Controls.Add(Me.Button4)
        Me.TabPage脚本.Controls.Add(Me.Button5)
        Me.TabPage脚本.Controls.Add(Me.Button6)
        Me.TabPage脚本.Controls.Add(Me.Button15)
        Me.TabPage脚本.Controls.Add(Me.Label24)
        Me.TabPage脚本.Controls.Add(Me.Label25)
        Me.TabPage脚本.Location = New System.Drawing.Point(4, 23)
        Me.TabPage脚本.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage脚本.Name = "TabPage脚本"
        Me.TabPage脚本.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage脚本.Size = New System.Drawing.Size(736, 348)
        Me.TabPage脚本.TabIndex = 6
        Me.TabPage脚本.Text = "Javascript"
        Me.ToolTip1.SetToolTip(Me.TabPage脚本, "Javascript")
        Me.TabPage脚本.ToolTipText = "Javascript"
        Me.TabPage脚本.UseVisualStyleBackColor = True
        '
        'PictureBox28
        '
        Me.PictureBox28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox28.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox28.Location = New System.Drawing.Point(401, 20)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox28, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Simply tick the box to generate code to achieve PNG transparency in IE 6. If you" & _
                    " tick the box, the PNG image on the generated webpage can be transparent in IE 6" & _
                    ".", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox28.TabIndex = 115
        Me.PictureBox28.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox27.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox27.Location = New System.Drawing.Point(598, 76)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox27, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click ""Select"" button to select your own JS file from the folder where your site" & _
                    " is saved and add it to the webpage you are designing, view the tutorial now >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox27.TabIndex = 114
        Me.PictureBox27.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox26.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox26.Location = New System.Drawing.Point(599, 203)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox26, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click ""Select"" button to select images that you want to preload from the fold" & _
                    "er where your site is saved, view the tutorial now >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox26.TabIndex = 113
        Me.PictureBox26.TabStop = False
        '
        'ie6_png
        '
        Me.ie6_png.AutoSize = True
        Me.ie6_png.Location = New System.Drawing.Point(125, 20)
        Me.ie6_png.Name = "ie6_png"
        Me.ie6_png.Size = New System.Drawing.Size(276, 18)
        Me.ie6_png.TabIndex = 51
        Me.ie6_png.Text = "Generate Code to Achieve PNG Transparency in IE6"
        Me.ie6_png.UseVisualStyleBackColor = True
        '
        'pre_load_pics
        '
        Me.pre_load_pics.Location = New System.Drawing.Point(125, 176)
        Me.pre_load_pics.Multiline = True
        Me.pre_load_pics.Name = "pre_load_pics"
        Me.pre_load_pics.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.pre_load_pics.Size = New System.Drawing.Size(466, 125)
        Me.pre_load_pics.TabIndex = 48
        '
        'js_file
        '
        Me.js_file.Location = New System.Drawing.Point(125, 46)
        Me.js_file.Multiline = True
        Me.js_file.Name = "js_file"
        Me.js_file.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.js_file.Size = New System.Drawing.Size(466, 124)
        Me.js_file.TabIndex = 47
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(649, 173)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(47, 25)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "Clear"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(597, 173)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(51, 25)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "Select"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(649, 46)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(47, 25)
        Me.Button6.TabIndex = 42
        Me.Button6.Text = "Clear"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.AutoSize = True
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(597, 46)
        Me.Button15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(51, 25)
        Me.Button15.TabIndex = 41
        Me.Button15.Text = "Select"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 14)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Link to External JS File:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(40, 173)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 14)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "Preload Image:"
        '
        'TabPage常用名称设置
        '
        Me.TabPage常用名称设置.Controls.Add(Me.Label35)
        Me.TabPage常用名称设置.Controls.Add(Me.Button14)
        Me.TabPage常用名称设置.Controls.Add(Me.name_type)
        Me.TabPage常用名称设置.Controls.Add(Me.Button10)
        Me.TabPage常用名称设置.Controls.Add(Me.Button9)
        Me.TabPage常用名称设置.Controls.Add(Me.Label10)
        Me.TabPage常用名称设置.Controls.Add(Me.name_value)
        Me.TabPage常用名称设置.Controls.Add(Me.Label8)
        Me.TabPage常用名称设置.Controls.Add(Me.DataGridView1)
        Me.TabPage常用名称设置.Location = New System.Drawing.Point(4, 23)
        Me.TabPage常用名称设置.Name = "TabPage常用名称设置"
        Me.TabPage常用名称设置.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage常用名称设置.Size = New System.Drawing.Size(736, 348)
        Me.TabPage常用名称设置.TabIndex = 2
        Me.TabPage常用名称设置.Text = "Names"
        Me.ToolTip1.SetToolTip(Me.TabPage常用名称设置, "Common Name Settings")
        Me.TabPage常用名称设置.ToolTipText = "Common Name Settings"
        Me.TabPage常用名称设置.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(725, 36)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = resources.GetString("Label35.Text")
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.AutoSize = True
        Me.Button14.Location = New System.Drawing.Point(374, 319)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(39, 25)
        Me.Button14.TabIndex = 11
        Me.Button14.Text = "Add"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'name_type
        '
        Me.name_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.name_type.FormattingEnabled = True
        Me.name_type.Items.AddRange(New Object() {"DIV", "Control"})
        Me.name_type.Location = New System.Drawing.Point(77, 320)
        Me.name_type.Name = "name_type"
        Me.name_type.Size = New System.Drawing.Size(78, 22)
        Me.name_type.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Classification:"
        '
        'TabPage系统模板
        '
        Me.TabPage系统模板.Controls.Add(Me.SplitContainer1)
        Me.TabPage系统模板.Controls.Add(Me.Panel1)
        Me.TabPage系统模板.Location = New System.Drawing.Point(4, 23)
        Me.TabPage系统模板.Name = "TabPage系统模板"
        Me.TabPage系统模板.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage系统模板.Size = New System.Drawing.Size(736, 348)
        Me.TabPage系统模板.TabIndex = 7
        Me.TabPage系统模板.Text = "Template Codes"
        Me.ToolTip1.SetToolTip(Me.TabPage系统模板, "Template Codes")
        Me.TabPage系统模板.ToolTipText = "Template Codes"
        Me.TabPage系统模板.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button34)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button33)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button32)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button31)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button30)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button29)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button28)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button27)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button26)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(730, 270)
        Me.SplitContainer1.SplitterDistance = 99
        Me.SplitContainer1.TabIndex = 0
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.White
        Me.Button34.Location = New System.Drawing.Point(4, 201)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(93, 23)
        Me.Button34.TabIndex = 9
        Me.Button34.Text = "asp.net control"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.White
        Me.Button33.Location = New System.Drawing.Point(4, 176)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(93, 23)
        Me.Button33.TabIndex = 8
        Me.Button33.Text = "asp.net"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.White
        Me.Button32.Location = New System.Drawing.Point(4, 151)
        Me.Button32.Margin = New System.Windows.Forms.Padding(1)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(93, 23)
        Me.Button32.TabIndex = 7
        Me.Button32.Text = "jsp(Include)"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.White
        Me.Button31.Location = New System.Drawing.Point(3, 126)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(93, 23)
        Me.Button31.TabIndex = 6
        Me.Button31.Text = "jsp"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.White
        Me.Button30.Location = New System.Drawing.Point(4, 101)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(93, 23)
        Me.Button30.TabIndex = 5
        Me.Button30.Text = "asp(Include)"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.White
        Me.Button29.Location = New System.Drawing.Point(3, 76)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(93, 23)
        Me.Button29.TabIndex = 4
        Me.Button29.Text = "asp"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.White
        Me.Button28.Location = New System.Drawing.Point(3, 51)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(93, 23)
        Me.Button28.TabIndex = 3
        Me.Button28.Text = "php(Include)"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.White
        Me.Button27.Location = New System.Drawing.Point(3, 26)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(93, 23)
        Me.Button27.TabIndex = 2
        Me.Button27.Text = "php"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.White
        Me.Button26.Location = New System.Drawing.Point(3, 1)
        Me.Button26.Margin = New System.Windows.Forms.Padding(1)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(93, 23)
        Me.Button26.TabIndex = 1
        Me.Button26.Text = "html(htm)"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.RichTextBox1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label33)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button25)
        Me.SplitContainer2.Size = New System.Drawing.Size(627, 270)
        Me.SplitContainer2.SplitterDistance = 241
        Me.SplitContainer2.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(627, 241)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 14)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "tip:"
        '
        'Button25
        '
        Me.Button25.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button25.Location = New System.Drawing.Point(552, 0)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 25)
        Me.Button25.TabIndex = 0
        Me.Button25.Text = "Save"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 273)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(730, 72)
        Me.Panel1.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Location = New System.Drawing.Point(0, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(730, 72)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = resources.GetString("Label36.Text")
        '
        'TabPage其它设置
        '
        Me.TabPage其它设置.Controls.Add(Me.PictureBox36)
        Me.TabPage其它设置.Controls.Add(Me.PictureBox39)
        Me.TabPage其它设置.Controls.Add(Me.GroupBox8)
        Me.TabPage其它设置.Controls.Add(Me.GroupBox12)
        Me.TabPage其它设置.Controls.Add(Me.GroupBox9)
        Me.TabPage其它设置.Location = New System.Drawing.Point(4, 23)
        Me.TabPage其它设置.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage其它设置.Name = "TabPage其它设置"
        Me.TabPage其它设置.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPage其它设置.Size = New System.Drawing.Size(736, 348)
        Me.TabPage其它设置.TabIndex = 4
        Me.TabPage其它设置.Text = "Other"
        Me.ToolTip1.SetToolTip(Me.TabPage其它设置, "Other Settings")
        Me.TabPage其它设置.ToolTipText = "Other Settings"
        Me.TabPage其它设置.UseVisualStyleBackColor = True
        '
        'PictureBox36
        '
        Me.PictureBox36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox36.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox36.Location = New System.Drawing.Point(144, 197)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox36, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox36.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox36.TabIndex = 117
        Me.PictureBox36.TabStop = False
        '
        'PictureBox39
        '
        Me.PictureBox39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox39.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox39.Location = New System.Drawing.Point(142, 10)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox39, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox39.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox39.TabIndex = 123
        Me.PictureBox39.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.PictureBox38)
        Me.GroupBox8.Controls.Add(Me.PictureBox37)
        Me.GroupBox8.Controls.Add(Me.html_include2)
        Me.GroupBox8.Controls.Add(Me.html_include1)
        Me.GroupBox8.Location = New System.Drawing.Point(22, 260)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(693, 67)
        Me.GroupBox8.TabIndex = 42
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Static File Included Methods"
        '
        'PictureBox38
        '
        Me.PictureBox38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox38.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox38.Location = New System.Drawing.Point(546, 30)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox38, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select this option to import all the contents of the include file to current s" & _
                    "elected slice. Learn more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox38.TabIndex = 119
        Me.PictureBox38.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox37.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox37.Location = New System.Drawing.Point(209, 31)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox37, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Select this option to use iframe to include static file. Learn more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox37.TabIndex = 118
        Me.PictureBox37.TabStop = False
        '
        'html_include2
        '
        Me.html_include2.AutoSize = True
        Me.html_include2.Location = New System.Drawing.Point(309, 30)
        Me.html_include2.Name = "html_include2"
        Me.html_include2.Size = New System.Drawing.Size(240, 18)
        Me.html_include2.TabIndex = 1
        Me.html_include2.TabStop = True
        Me.html_include2.Text = "Import Include File to Currently Selected Slice"
        Me.html_include2.UseVisualStyleBackColor = True
        '
        'html_include1
        '
        Me.html_include1.AutoSize = True
        Me.html_include1.Location = New System.Drawing.Point(35, 30)
        Me.html_include1.Name = "html_include1"
        Me.html_include1.Size = New System.Drawing.Size(175, 18)
        Me.html_include1.TabIndex = 0
        Me.html_include1.TabStop = True
        Me.html_include1.Text = "Use iframe to Include Static File"
        Me.html_include1.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.edit_pic_software)
        Me.GroupBox12.Controls.Add(Me.Label34)
        Me.GroupBox12.Controls.Add(Me.Button35)
        Me.GroupBox12.Location = New System.Drawing.Point(22, 198)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(693, 55)
        Me.GroupBox12.TabIndex = 41
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Image Editing Software"
        '
        'edit_pic_software
        '
        Me.edit_pic_software.Location = New System.Drawing.Point(144, 23)
        Me.edit_pic_software.Name = "edit_pic_software"
        Me.edit_pic_software.Size = New System.Drawing.Size(315, 20)
        Me.edit_pic_software.TabIndex = 44
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 14)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Image Editing Software: "
        '
        'Button35
        '
        Me.Button35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button35.Location = New System.Drawing.Point(462, 22)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(51, 22)
        Me.Button35.TabIndex = 45
        Me.Button35.Text = "Select"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.PictureBox35)
        Me.GroupBox9.Controls.Add(Me.PictureBox34)
        Me.GroupBox9.Controls.Add(Me.PictureBox33)
        Me.GroupBox9.Controls.Add(Me.PictureBox32)
        Me.GroupBox9.Controls.Add(Me.PictureBox31)
        Me.GroupBox9.Controls.Add(Me.PictureBox30)
        Me.GroupBox9.Controls.Add(Me.PictureBox29)
        Me.GroupBox9.Controls.Add(Me.color_li)
        Me.GroupBox9.Controls.Add(Me.color_ul)
        Me.GroupBox9.Controls.Add(Me.color_cut_normal)
        Me.GroupBox9.Controls.Add(Me.color_cut)
        Me.GroupBox9.Controls.Add(Me.color_help_line)
        Me.GroupBox9.Controls.Add(Me.color_cut_selected)
        Me.GroupBox9.Controls.Add(Me.color_area_select)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Location = New System.Drawing.Point(22, 11)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox9.Size = New System.Drawing.Size(693, 182)
        Me.GroupBox9.TabIndex = 40
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Design Colors Settings"
        Me.ToolTip1.SetToolTip(Me.GroupBox9, "Set Colors When Slicing Images")
        '
        'PictureBox35
        '
        Me.PictureBox35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox35.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox35.Location = New System.Drawing.Point(565, 126)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox35, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color of the slice that is sliced in LI mode. (Glossary: Slice means" & _
                    " one part/section of the graphic web design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox35.TabIndex = 122
        Me.PictureBox35.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox34.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox34.Location = New System.Drawing.Point(266, 31)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox34, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color when you use your mouse to box something like boxing the slices" & _
                    ". (Glossary: Slice means one part/section of the graphic web design divided by S" & _
                    "liceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox34.TabIndex = 121
        Me.PictureBox34.TabStop = False
        '
        'PictureBox33
        '
        Me.PictureBox33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox33.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox33.Location = New System.Drawing.Point(266, 57)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox33, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color of the selected slice. (Glossary: Slice means one part/section " & _
                    "of the graphic web design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox33.TabIndex = 120
        Me.PictureBox33.TabStop = False
        '
        'PictureBox32
        '
        Me.PictureBox32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox32.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox32.Location = New System.Drawing.Point(266, 101)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox32, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color of the slice that is sliced in DIV mode. (Glossary: Slice means" & _
                    " one part/section of the graphic web design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox32.TabIndex = 119
        Me.PictureBox32.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox31.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox31.Location = New System.Drawing.Point(565, 30)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox31, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color when you’re slicing your graphic web design.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox31.TabIndex = 118
        Me.PictureBox31.TabStop = False
        '
        'PictureBox30
        '
        Me.PictureBox30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox30.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox30.Location = New System.Drawing.Point(565, 57)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox30, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The color of the auxiliary line.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox30.TabIndex = 117
        Me.PictureBox30.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox29.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox29.Location = New System.Drawing.Point(565, 101)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox29, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The border color of the slice that is sliced in UL mode. (Glossary: Slice means " & _
                    "one part/section of the graphic web design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lime))
        Me.PictureBox29.TabIndex = 116
        Me.PictureBox29.TabStop = False
        '
        'color_li
        '
        Me.color_li.AutoSize = True
        Me.color_li.color = ""
        Me.color_li.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_li.Location = New System.Drawing.Point(441, 124)
        Me.color_li.Margin = New System.Windows.Forms.Padding(0)
        Me.color_li.Name = "color_li"
        Me.color_li.Size = New System.Drawing.Size(121, 21)
        Me.color_li.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.color_li, "Border Color of the Slices when Slicing in LI Mode")
        '
        'color_ul
        '
        Me.color_ul.AutoSize = True
        Me.color_ul.color = ""
        Me.color_ul.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_ul.Location = New System.Drawing.Point(441, 98)
        Me.color_ul.Margin = New System.Windows.Forms.Padding(0)
        Me.color_ul.Name = "color_ul"
        Me.color_ul.Size = New System.Drawing.Size(121, 21)
        Me.color_ul.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.color_ul, "Border Color of the Slices when Slicing in UL Mode")
        '
        'color_cut_normal
        '
        Me.color_cut_normal.AutoSize = True
        Me.color_cut_normal.color = ""
        Me.color_cut_normal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_cut_normal.Location = New System.Drawing.Point(144, 98)
        Me.color_cut_normal.Margin = New System.Windows.Forms.Padding(0)
        Me.color_cut_normal.Name = "color_cut_normal"
        Me.color_cut_normal.Size = New System.Drawing.Size(121, 21)
        Me.color_cut_normal.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.color_cut_normal, "Border Color of the Slices when Slicing in DIV Mode")
        '
        'color_cut
        '
        Me.color_cut.AutoSize = True
        Me.color_cut.color = ""
        Me.color_cut.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_cut.Location = New System.Drawing.Point(441, 28)
        Me.color_cut.Margin = New System.Windows.Forms.Padding(0)
        Me.color_cut.Name = "color_cut"
        Me.color_cut.Size = New System.Drawing.Size(121, 21)
        Me.color_cut.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.color_cut, "Border Color when Slicing")
        '
        'color_help_line
        '
        Me.color_help_line.AutoSize = True
        Me.color_help_line.color = ""
        Me.color_help_line.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_help_line.Location = New System.Drawing.Point(441, 54)
        Me.color_help_line.Margin = New System.Windows.Forms.Padding(0)
        Me.color_help_line.Name = "color_help_line"
        Me.color_help_line.Size = New System.Drawing.Size(121, 21)
        Me.color_help_line.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.color_help_line, "Auxiliary Line Color")
        '
        'color_cut_selected
        '
        Me.color_cut_selected.AutoSize = True
        Me.color_cut_selected.color = ""
        Me.color_cut_selected.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_cut_selected.Location = New System.Drawing.Point(144, 54)
        Me.color_cut_selected.Margin = New System.Windows.Forms.Padding(0)
        Me.color_cut_selected.Name = "color_cut_selected"
        Me.color_cut_selected.Size = New System.Drawing.Size(121, 21)
        Me.color_cut_selected.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.color_cut_selected, "Border Color of the Selected Slices")
        '
        'color_area_select
        '
        Me.color_area_select.AutoSize = True
        Me.color_area_select.color = ""
        Me.color_area_select.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.color_area_select.Location = New System.Drawing.Point(144, 28)
        Me.color_area_select.Margin = New System.Windows.Forms.Padding(0)
        Me.color_area_select.Name = "color_area_select"
        Me.color_area_select.Size = New System.Drawing.Size(121, 21)
        Me.color_area_select.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.color_area_select, "Border Color when Using Mouse to Select Slices")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(85, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 14)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Div Color:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(335, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 14)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Auxiliary Line Color:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(392, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 14)
        Me.Label30.TabIndex = 49
        Me.Label30.Text = "LI Color:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(387, 102)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(51, 14)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "UL Color:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(32, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 14)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Selected Slice Color:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 14)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Box Selection Color:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(337, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 14)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "slicing Action Color:"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(330, 50)
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(52, 398)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(50, 14)
        Me.Label42.TabIndex = 45
        Me.Label42.Text = "Required"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Red
        Me.Label43.Location = New System.Drawing.Point(44, 399)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(11, 14)
        Me.Label43.TabIndex = 116
        Me.Label43.Text = "*"
        '
        'systemSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(753, 431)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "systemSet"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage基本设置.ResumeLayout(False)
        Me.TabPage基本设置.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage页头设置.ResumeLayout(False)
        Me.TabPage页头设置.PerformLayout()
        Me.TabPage页面设置.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage超链接样式.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage脚本.ResumeLayout(False)
        Me.TabPage脚本.PerformLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage常用名称设置.ResumeLayout(False)
        Me.TabPage常用名称设置.PerformLayout()
        Me.TabPage系统模板.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage其它设置.ResumeLayout(False)
        Me.TabPage其它设置.PerformLayout()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_gif As System.Windows.Forms.RadioButton
    Friend WithEvents rb_jpg As System.Windows.Forms.RadioButton
    Friend WithEvents rb_png As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_in_images As System.Windows.Forms.RadioButton
    Friend WithEvents rb_in_file As System.Windows.Forms.RadioButton
    Friend WithEvents rb_in_css As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents css_body As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_site_path As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_gb2312 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_utf8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents background_image As System.Windows.Forms.TextBox
    Friend WithEvents background_position As System.Windows.Forms.ComboBox
    Friend WithEvents background_repeat As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents name_value As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage基本设置 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage页面设置 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage常用名称设置 As System.Windows.Forms.TabPage
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents css_file As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents css_body_create As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage超链接样式 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents name_type As System.Windows.Forms.ComboBox
    Friend WithEvents text_decoration As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents css_link_create As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents css_links As System.Windows.Forms.TextBox
    Friend WithEvents TabPage其它设置 As System.Windows.Forms.TabPage
    Friend WithEvents txt_bgcolor As welvidor.uc_select_color
    Friend WithEvents txt_fontcolor As welvidor.uc_select_color
    Friend WithEvents link_active As welvidor.uc_select_color
    Friend WithEvents link_visited As welvidor.uc_select_color
    Friend WithEvents link_hover As welvidor.uc_select_color
    Friend WithEvents link_normal As welvidor.uc_select_color
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents color_area_select As welvidor.uc_select_color
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents color_cut_normal As welvidor.uc_select_color
    Friend WithEvents color_cut As welvidor.uc_select_color
    Friend WithEvents color_help_line As welvidor.uc_select_color
    Friend WithEvents color_cut_selected As welvidor.uc_select_color
    Friend WithEvents TabPage页头设置 As System.Windows.Forms.TabPage
    Friend WithEvents description As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents keyword As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents rb_in_div As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ul_li_no_name As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents css_sprite As System.Windows.Forms.CheckBox
    Friend WithEvents site_url As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents path_is_absolute As System.Windows.Forms.CheckBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents font_family As System.Windows.Forms.ComboBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents img_auto_size_bg_color As welvidor.uc_select_color
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents font_size As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage脚本 As System.Windows.Forms.TabPage
    Friend WithEvents ie6_png As System.Windows.Forms.CheckBox
    Friend WithEvents pre_load_pics As System.Windows.Forms.TextBox
    Friend WithEvents js_file As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TabPage系统模板 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents html_include2 As System.Windows.Forms.RadioButton
    Friend WithEvents html_include1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents color_li As welvidor.uc_select_color
    Friend WithEvents color_ul As welvidor.uc_select_color
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
End Class
