Partial Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctl_cut))
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ContextMenuStrip_toolbar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示文本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.隐藏文本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_select = New System.Windows.Forms.ToolStripButton()
        Me.tsb_move = New System.Windows.Forms.ToolStripButton()
        Me.tsb_div = New System.Windows.Forms.ToolStripButton()
        Me.tsb_ul = New System.Windows.Forms.ToolStripButton()
        Me.tsb_li = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_tmd = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsm_tmd_100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_tmd_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stb_bl = New System.Windows.Forms.ToolStripDropDownButton()
        Me.stb_bl1000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl900 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl500 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_bl2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.stb_tmd100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.stb_tmd1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ts_show = New System.Windows.Forms.ToolStrip()
        Me.ts_show_word = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.tsb_pic_file = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton左对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton垂直居中对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton右对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton上对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton水平居中对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton下对齐 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton宽度一致 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton高度一致 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton完全相同 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton垂直间距相同 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton水平间距相同 = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenuStrip切片 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.锁定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换为DIVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换为ULToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换为LIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换为SPANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.转换为FROMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.背景ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.横向重复背景ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.纵向重复背景ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.图片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.插入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.插入图片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.插入FLASH动画ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.模板ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出并编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.IncludeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.缩放效果图和设计区 = New System.Windows.Forms.ToolStripMenuItem()
        Me.自动规划当前切片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.文字识别ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自动划分纵向小栏目ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.自动划分横向小栏目ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制滑动门ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.粘贴滑动门ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip_toolbar.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.RightToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ts_show.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.ContextMenuStrip切片.SuspendLayout()
        Me.SuspendLayout()
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.VScrollBar1.LargeChange = 50
        Me.VScrollBar1.Location = New System.Drawing.Point(836, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 496)
        Me.VScrollBar1.SmallChange = 50
        Me.VScrollBar1.TabIndex = 5
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HScrollBar1.LargeChange = 50
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 496)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(853, 17)
        Me.HScrollBar1.SmallChange = 50
        Me.HScrollBar1.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStripContainer1)
        Me.SplitContainer1.Size = New System.Drawing.Size(877, 589)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 6
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer2.Size = New System.Drawing.Size(877, 25)
        Me.SplitContainer2.SplitterDistance = 524
        Me.SplitContainer2.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStrip1.ContextMenuStrip = Me.ContextMenuStrip_toolbar
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_select, Me.tsb_move, Me.tsb_div, Me.tsb_ul, Me.tsb_li, Me.ToolStripSeparator1, Me.ToolStripButton6, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.tsb_tmd, Me.ToolStripSplitButton1, Me.ToolStripButton2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(511, 23)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
        '
        'ContextMenuStrip_toolbar
        '
        Me.ContextMenuStrip_toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示文本ToolStripMenuItem, Me.隐藏文本ToolStripMenuItem})
        Me.ContextMenuStrip_toolbar.Name = "ContextMenuStrip_toolbar"
        Me.ContextMenuStrip_toolbar.Size = New System.Drawing.Size(145, 48)
        '
        '显示文本ToolStripMenuItem
        '
        Me.显示文本ToolStripMenuItem.Name = "显示文本ToolStripMenuItem"
        Me.显示文本ToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.显示文本ToolStripMenuItem.Text = "Display Text"
        '
        '隐藏文本ToolStripMenuItem
        '
        Me.隐藏文本ToolStripMenuItem.Name = "隐藏文本ToolStripMenuItem"
        Me.隐藏文本ToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.隐藏文本ToolStripMenuItem.Text = "Hidden Text"
        '
        'tsb_select
        '
        Me.tsb_select.CheckOnClick = True
        Me.tsb_select.Image = CType(resources.GetObject("tsb_select.Image"), System.Drawing.Image)
        Me.tsb_select.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_select.Name = "tsb_select"
        Me.tsb_select.Size = New System.Drawing.Size(57, 20)
        Me.tsb_select.Text = "Select"
        Me.tsb_select.ToolTipText = resources.GetString("tsb_select.ToolTipText")
        '
        'tsb_move
        '
        Me.tsb_move.CheckOnClick = True
        Me.tsb_move.Image = CType(resources.GetObject("tsb_move.Image"), System.Drawing.Image)
        Me.tsb_move.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_move.Name = "tsb_move"
        Me.tsb_move.Size = New System.Drawing.Size(53, 20)
        Me.tsb_move.Text = "Move"
        Me.tsb_move.ToolTipText = "Tips: Click this option to move the graphic web design you import into this soft" & _
            "ware."
        '
        'tsb_div
        '
        Me.tsb_div.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tsb_div.CheckOnClick = True
        Me.tsb_div.Image = CType(resources.GetObject("tsb_div.Image"), System.Drawing.Image)
        Me.tsb_div.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_div.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_div.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tsb_div.Name = "tsb_div"
        Me.tsb_div.Size = New System.Drawing.Size(39, 18)
        Me.tsb_div.Text = "Div"
        Me.tsb_div.ToolTipText = "Tips：Click this option to start slicing the graphic web design in DIV mode."
        '
        'tsb_ul
        '
        Me.tsb_ul.CheckOnClick = True
        Me.tsb_ul.Image = CType(resources.GetObject("tsb_ul.Image"), System.Drawing.Image)
        Me.tsb_ul.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_ul.Name = "tsb_ul"
        Me.tsb_ul.Size = New System.Drawing.Size(40, 20)
        Me.tsb_ul.Text = "UL"
        Me.tsb_ul.ToolTipText = "Tips：Click this option to start slicing the graphic web design in UL mode."
        '
        'tsb_li
        '
        Me.tsb_li.CheckOnClick = True
        Me.tsb_li.Image = CType(resources.GetObject("tsb_li.Image"), System.Drawing.Image)
        Me.tsb_li.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_li.Name = "tsb_li"
        Me.tsb_li.Size = New System.Drawing.Size(35, 20)
        Me.tsb_li.Text = "Li"
        Me.tsb_li.ToolTipText = "Tips：Click this option to start slicing the graphic web design in LI mode."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripButton6.Text = "Import"
        Me.ToolStripButton6.ToolTipText = "Tips: Click this option to import a graphic web design"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(58, 20)
        Me.ToolStripButton3.Text = "Export"
        Me.ToolStripButton3.ToolTipText = "Tips: Click this option to export the selected slice (Glossary: Slice means one " & _
            "part/section of the graphic web design divided by SliceMaker product) "
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(109, 20)
        Me.ToolStripButton4.Text = "Export for Editing"
        Me.ToolStripButton4.ToolTipText = "Tips: Click this option to export the selected slice to an image editing softwar" & _
            "e to edit.(Glossary: Slice means one part/section of the graphic web design divi" & _
            "ded by SliceMaker product)"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripButton5.Text = "Delete"
        Me.ToolStripButton5.ToolTipText = "Tips: Click this option to delete the selected slice (Glossary: Slice means one p" & _
            "art/section of the graphic web design divided by SliceMaker product)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        Me.ToolStripSeparator5.Visible = False
        '
        'tsb_tmd
        '
        Me.tsb_tmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_tmd_100, Me.tsm_tmd_90, Me.tsm_tmd_80, Me.tsm_tmd_70, Me.tsm_tmd_60, Me.tsm_tmd_50, Me.tsm_tmd_40, Me.tsm_tmd_30, Me.tsm_tmd_20, Me.tsm_tmd_10, Me.tsm_tmd_5, Me.tsm_tmd_2, Me.tsm_tmd_1})
        Me.tsb_tmd.Image = CType(resources.GetObject("tsb_tmd.Image"), System.Drawing.Image)
        Me.tsb_tmd.Name = "tsb_tmd"
        Me.tsb_tmd.Size = New System.Drawing.Size(75, 20)
        Me.tsb_tmd.Text = "透明度"
        Me.tsb_tmd.Visible = False
        '
        'tsm_tmd_100
        '
        Me.tsm_tmd_100.Name = "tsm_tmd_100"
        Me.tsm_tmd_100.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_100.Text = "100%"
        '
        'tsm_tmd_90
        '
        Me.tsm_tmd_90.Name = "tsm_tmd_90"
        Me.tsm_tmd_90.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_90.Text = "90%"
        '
        'tsm_tmd_80
        '
        Me.tsm_tmd_80.Name = "tsm_tmd_80"
        Me.tsm_tmd_80.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_80.Text = "80%"
        '
        'tsm_tmd_70
        '
        Me.tsm_tmd_70.Name = "tsm_tmd_70"
        Me.tsm_tmd_70.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_70.Text = "70%"
        '
        'tsm_tmd_60
        '
        Me.tsm_tmd_60.Name = "tsm_tmd_60"
        Me.tsm_tmd_60.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_60.Text = "60%"
        '
        'tsm_tmd_50
        '
        Me.tsm_tmd_50.Name = "tsm_tmd_50"
        Me.tsm_tmd_50.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_50.Text = "50%"
        '
        'tsm_tmd_40
        '
        Me.tsm_tmd_40.Name = "tsm_tmd_40"
        Me.tsm_tmd_40.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_40.Text = "40%"
        '
        'tsm_tmd_30
        '
        Me.tsm_tmd_30.Name = "tsm_tmd_30"
        Me.tsm_tmd_30.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_30.Text = "30%"
        '
        'tsm_tmd_20
        '
        Me.tsm_tmd_20.Name = "tsm_tmd_20"
        Me.tsm_tmd_20.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_20.Text = "20%"
        '
        'tsm_tmd_10
        '
        Me.tsm_tmd_10.Name = "tsm_tmd_10"
        Me.tsm_tmd_10.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_10.Text = "10%"
        '
        'tsm_tmd_5
        '
        Me.tsm_tmd_5.Name = "tsm_tmd_5"
        Me.tsm_tmd_5.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_5.Text = "5%"
        '
        'tsm_tmd_2
        '
        Me.tsm_tmd_2.Name = "tsm_tmd_2"
        Me.tsm_tmd_2.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_2.Text = "2%"
        '
        'tsm_tmd_1
        '
        Me.tsm_tmd_1.Name = "tsm_tmd_1"
        Me.tsm_tmd_1.Size = New System.Drawing.Size(102, 22)
        Me.tsm_tmd_1.Text = "1%"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(63, 20)
        Me.ToolStripSplitButton1.Text = "比例"
        Me.ToolStripSplitButton1.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Checked = True
        Me.ToolStripButton2.CheckOnClick = True
        Me.ToolStripButton2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(99, 20)
        Me.ToolStripButton2.Text = "自动吸附对齐"
        Me.ToolStripButton2.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stb_bl, Me.stb_tmd, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(349, 25)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stb_bl
        '
        Me.stb_bl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stb_bl1000, Me.stb_bl900, Me.stb_bl800, Me.stb_bl700, Me.stb_bl600, Me.stb_bl500, Me.stb_bl400, Me.stb_bl300, Me.stb_bl200, Me.stb_bl100, Me.stb_bl90, Me.stb_bl80, Me.stb_bl70, Me.stb_bl60, Me.stb_bl50, Me.stb_bl40, Me.stb_bl30, Me.stb_bl20, Me.stb_bl10, Me.stb_bl5, Me.stb_bl2})
        Me.stb_bl.Image = CType(resources.GetObject("stb_bl.Image"), System.Drawing.Image)
        Me.stb_bl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.stb_bl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stb_bl.Name = "stb_bl"
        Me.stb_bl.Size = New System.Drawing.Size(63, 23)
        Me.stb_bl.Text = "Zoom"
        Me.stb_bl.ToolTipText = "Zoom In(ctrl+)/Out(ctrl-)"
        '
        'stb_bl1000
        '
        Me.stb_bl1000.Name = "stb_bl1000"
        Me.stb_bl1000.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl1000.Text = "1000%"
        '
        'stb_bl900
        '
        Me.stb_bl900.Name = "stb_bl900"
        Me.stb_bl900.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl900.Text = "900%"
        '
        'stb_bl800
        '
        Me.stb_bl800.Name = "stb_bl800"
        Me.stb_bl800.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl800.Text = "800%"
        '
        'stb_bl700
        '
        Me.stb_bl700.Name = "stb_bl700"
        Me.stb_bl700.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl700.Text = "700%"
        '
        'stb_bl600
        '
        Me.stb_bl600.Name = "stb_bl600"
        Me.stb_bl600.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl600.Text = "600%"
        '
        'stb_bl500
        '
        Me.stb_bl500.Name = "stb_bl500"
        Me.stb_bl500.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl500.Text = "500%"
        '
        'stb_bl400
        '
        Me.stb_bl400.Name = "stb_bl400"
        Me.stb_bl400.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl400.Text = "400%"
        '
        'stb_bl300
        '
        Me.stb_bl300.Name = "stb_bl300"
        Me.stb_bl300.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl300.Text = "300%"
        '
        'stb_bl200
        '
        Me.stb_bl200.Name = "stb_bl200"
        Me.stb_bl200.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl200.Text = "200%"
        '
        'stb_bl100
        '
        Me.stb_bl100.Name = "stb_bl100"
        Me.stb_bl100.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl100.Text = "100%"
        '
        'stb_bl90
        '
        Me.stb_bl90.Name = "stb_bl90"
        Me.stb_bl90.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl90.Text = "90%"
        '
        'stb_bl80
        '
        Me.stb_bl80.Name = "stb_bl80"
        Me.stb_bl80.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl80.Text = "80%"
        '
        'stb_bl70
        '
        Me.stb_bl70.Name = "stb_bl70"
        Me.stb_bl70.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl70.Text = "70%"
        '
        'stb_bl60
        '
        Me.stb_bl60.Name = "stb_bl60"
        Me.stb_bl60.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl60.Text = "60%"
        '
        'stb_bl50
        '
        Me.stb_bl50.Name = "stb_bl50"
        Me.stb_bl50.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl50.Text = "50%"
        '
        'stb_bl40
        '
        Me.stb_bl40.Name = "stb_bl40"
        Me.stb_bl40.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl40.Text = "40%"
        '
        'stb_bl30
        '
        Me.stb_bl30.Name = "stb_bl30"
        Me.stb_bl30.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl30.Text = "30%"
        '
        'stb_bl20
        '
        Me.stb_bl20.Name = "stb_bl20"
        Me.stb_bl20.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl20.Text = "20%"
        '
        'stb_bl10
        '
        Me.stb_bl10.Name = "stb_bl10"
        Me.stb_bl10.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl10.Text = "10%"
        '
        'stb_bl5
        '
        Me.stb_bl5.Name = "stb_bl5"
        Me.stb_bl5.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl5.Text = "5%"
        '
        'stb_bl2
        '
        Me.stb_bl2.Name = "stb_bl2"
        Me.stb_bl2.Size = New System.Drawing.Size(108, 22)
        Me.stb_bl2.Text = "2%"
        '
        'stb_tmd
        '
        Me.stb_tmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stb_tmd100, Me.stb_tmd90, Me.stb_tmd80, Me.stb_tmd70, Me.stb_tmd60, Me.stb_tmd50, Me.stb_tmd40, Me.stb_tmd30, Me.stb_tmd20, Me.stb_tmd10, Me.stb_tmd5, Me.stb_tmd2, Me.stb_tmd1})
        Me.stb_tmd.Image = CType(resources.GetObject("stb_tmd.Image"), System.Drawing.Image)
        Me.stb_tmd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stb_tmd.Name = "stb_tmd"
        Me.stb_tmd.Size = New System.Drawing.Size(73, 23)
        Me.stb_tmd.Text = "Opacity"
        '
        'stb_tmd100
        '
        Me.stb_tmd100.Name = "stb_tmd100"
        Me.stb_tmd100.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd100.Text = "100%"
        '
        'stb_tmd90
        '
        Me.stb_tmd90.Name = "stb_tmd90"
        Me.stb_tmd90.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd90.Text = "90%"
        '
        'stb_tmd80
        '
        Me.stb_tmd80.Name = "stb_tmd80"
        Me.stb_tmd80.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd80.Text = "80%"
        '
        'stb_tmd70
        '
        Me.stb_tmd70.Name = "stb_tmd70"
        Me.stb_tmd70.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd70.Text = "70%"
        '
        'stb_tmd60
        '
        Me.stb_tmd60.Name = "stb_tmd60"
        Me.stb_tmd60.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd60.Text = "60%"
        '
        'stb_tmd50
        '
        Me.stb_tmd50.Name = "stb_tmd50"
        Me.stb_tmd50.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd50.Text = "50%"
        '
        'stb_tmd40
        '
        Me.stb_tmd40.Name = "stb_tmd40"
        Me.stb_tmd40.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd40.Text = "40%"
        '
        'stb_tmd30
        '
        Me.stb_tmd30.Name = "stb_tmd30"
        Me.stb_tmd30.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd30.Text = "30%"
        '
        'stb_tmd20
        '
        Me.stb_tmd20.Name = "stb_tmd20"
        Me.stb_tmd20.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd20.Text = "20%"
        '
        'stb_tmd10
        '
        Me.stb_tmd10.Name = "stb_tmd10"
        Me.stb_tmd10.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd10.Text = "10%"
        '
        'stb_tmd5
        '
        Me.stb_tmd5.Name = "stb_tmd5"
        Me.stb_tmd5.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd5.Text = "5%"
        '
        'stb_tmd2
        '
        Me.stb_tmd2.Name = "stb_tmd2"
        Me.stb_tmd2.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd2.Text = "2%"
        '
        'stb_tmd1
        '
        Me.stb_tmd1.Name = "stb_tmd1"
        Me.stb_tmd1.Size = New System.Drawing.Size(102, 22)
        Me.stb_tmd1.Text = "1%"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoToolTip = True
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 20)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.ts_show)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.VScrollBar1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.HScrollBar1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(853, 513)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        Me.ToolStripContainer1.RightToolStripPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.Size = New System.Drawing.Size(877, 563)
        Me.ToolStripContainer1.TabIndex = 6
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ts_show
        '
        Me.ts_show.Dock = System.Windows.Forms.DockStyle.None
        Me.ts_show.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_show_word, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.tsb_pic_file, Me.ToolStripButton1})
        Me.ts_show.Location = New System.Drawing.Point(3, 0)
        Me.ts_show.Name = "ts_show"
        Me.ts_show.Size = New System.Drawing.Size(360, 25)
        Me.ts_show.TabIndex = 0
        '
        'ts_show_word
        '
        Me.ts_show_word.Checked = True
        Me.ts_show_word.CheckOnClick = True
        Me.ts_show_word.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ts_show_word.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_show_word.Image = CType(resources.GetObject("ts_show_word.Image"), System.Drawing.Image)
        Me.ts_show_word.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_show_word.Name = "ts_show_word"
        Me.ts_show_word.Size = New System.Drawing.Size(23, 22)
        Me.ts_show_word.Text = "Show/Hide Tips"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Checked = True
        Me.ToolStripButton7.CheckOnClick = True
        Me.ToolStripButton7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "显示图片"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Checked = True
        Me.ToolStripButton8.CheckOnClick = True
        Me.ToolStripButton8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "显示背景"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Checked = True
        Me.ToolStripButton9.CheckOnClick = True
        Me.ToolStripButton9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "显示控件"
        Me.ToolStripButton9.Visible = False
        '
        'tsb_pic_file
        '
        Me.tsb_pic_file.Name = "tsb_pic_file"
        Me.tsb_pic_file.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsb_pic_file.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "open your website directory"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(853, 513)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton左对齐, Me.ToolStripButton垂直居中对齐, Me.ToolStripButton右对齐, Me.ToolStripSeparator2, Me.ToolStripButton上对齐, Me.ToolStripButton水平居中对齐, Me.ToolStripButton下对齐, Me.ToolStripSeparator3, Me.ToolStripButton宽度一致, Me.ToolStripButton高度一致, Me.ToolStripButton完全相同, Me.ToolStripSeparator4, Me.ToolStripButton垂直间距相同, Me.ToolStripButton水平间距相同})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(24, 282)
        Me.ToolStrip2.TabIndex = 0
        '
        'ToolStripButton左对齐
        '
        Me.ToolStripButton左对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton左对齐.Image = CType(resources.GetObject("ToolStripButton左对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton左对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton左对齐.Name = "ToolStripButton左对齐"
        Me.ToolStripButton左对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton左对齐.Text = "Align Left "
        '
        'ToolStripButton垂直居中对齐
        '
        Me.ToolStripButton垂直居中对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton垂直居中对齐.Image = CType(resources.GetObject("ToolStripButton垂直居中对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton垂直居中对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton垂直居中对齐.Name = "ToolStripButton垂直居中对齐"
        Me.ToolStripButton垂直居中对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton垂直居中对齐.Text = "Vertical Center"
        '
        'ToolStripButton右对齐
        '
        Me.ToolStripButton右对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton右对齐.Image = CType(resources.GetObject("ToolStripButton右对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton右对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton右对齐.Name = "ToolStripButton右对齐"
        Me.ToolStripButton右对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton右对齐.Text = "Align Right"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(22, 6)
        '
        'ToolStripButton上对齐
        '
        Me.ToolStripButton上对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton上对齐.Image = CType(resources.GetObject("ToolStripButton上对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton上对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton上对齐.Name = "ToolStripButton上对齐"
        Me.ToolStripButton上对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton上对齐.Text = "Align Top"
        '
        'ToolStripButton水平居中对齐
        '
        Me.ToolStripButton水平居中对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton水平居中对齐.Image = CType(resources.GetObject("ToolStripButton水平居中对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton水平居中对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton水平居中对齐.Name = "ToolStripButton水平居中对齐"
        Me.ToolStripButton水平居中对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton水平居中对齐.Text = "Horizontal Center"
        '
        'ToolStripButton下对齐
        '
        Me.ToolStripButton下对齐.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton下对齐.Image = CType(resources.GetObject("ToolStripButton下对齐.Image"), System.Drawing.Image)
        Me.ToolStripButton下对齐.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton下对齐.Name = "ToolStripButton下对齐"
        Me.ToolStripButton下对齐.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton下对齐.Text = "Align Bottom"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(22, 6)
        '
        'ToolStripButton宽度一致
        '
        Me.ToolStripButton宽度一致.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton宽度一致.Image = CType(resources.GetObject("ToolStripButton宽度一致.Image"), System.Drawing.Image)
        Me.ToolStripButton宽度一致.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton宽度一致.Name = "ToolStripButton宽度一致"
        Me.ToolStripButton宽度一致.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton宽度一致.Text = "Consistent Width "
        '
        'ToolStripButton高度一致
        '
        Me.ToolStripButton高度一致.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton高度一致.Image = CType(resources.GetObject("ToolStripButton高度一致.Image"), System.Drawing.Image)
        Me.ToolStripButton高度一致.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton高度一致.Name = "ToolStripButton高度一致"
        Me.ToolStripButton高度一致.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton高度一致.Text = "Consistent Height"
        '
        'ToolStripButton完全相同
        '
        Me.ToolStripButton完全相同.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton完全相同.Image = CType(resources.GetObject("ToolStripButton完全相同.Image"), System.Drawing.Image)
        Me.ToolStripButton完全相同.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton完全相同.Name = "ToolStripButton完全相同"
        Me.ToolStripButton完全相同.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton完全相同.Text = "Consistent Width and Height"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(22, 6)
        '
        'ToolStripButton垂直间距相同
        '
        Me.ToolStripButton垂直间距相同.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton垂直间距相同.Image = CType(resources.GetObject("ToolStripButton垂直间距相同.Image"), System.Drawing.Image)
        Me.ToolStripButton垂直间距相同.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton垂直间距相同.Name = "ToolStripButton垂直间距相同"
        Me.ToolStripButton垂直间距相同.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton垂直间距相同.Text = "Identical Vertical Spacing"
        '
        'ToolStripButton水平间距相同
        '
        Me.ToolStripButton水平间距相同.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton水平间距相同.Image = CType(resources.GetObject("ToolStripButton水平间距相同.Image"), System.Drawing.Image)
        Me.ToolStripButton水平间距相同.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton水平间距相同.Name = "ToolStripButton水平间距相同"
        Me.ToolStripButton水平间距相同.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripButton水平间距相同.Text = "Identical Horizontal Spacing"
        '
        'ContextMenuStrip切片
        '
        Me.ContextMenuStrip切片.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.锁定ToolStripMenuItem, Me.转换ToolStripMenuItem, Me.ToolStripMenuItem16, Me.背景ToolStripMenuItem, Me.横向重复背景ToolStripMenuItem, Me.纵向重复背景ToolStripMenuItem1, Me.图片ToolStripMenuItem, Me.ToolStripMenuItem12, Me.插入ToolStripMenuItem, Me.ToolStripMenuItem20, Me.导出ToolStripMenuItem, Me.导出并编辑ToolStripMenuItem, Me.删除ToolStripMenuItem, Me.ToolStripMenuItem7, Me.IncludeToolStripMenuItem, Me.ToolStripMenuItem22, Me.缩放效果图和设计区, Me.自动规划当前切片ToolStripMenuItem, Me.文字识别ToolStripMenuItem, Me.自动划分纵向小栏目ToolStripMenuItem27, Me.自动划分横向小栏目ToolStripMenuItem28, Me.ToolStripMenuItem26, Me.复制滑动门ToolStripMenuItem, Me.粘贴滑动门ToolStripMenuItem})
        Me.ContextMenuStrip切片.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip切片.Size = New System.Drawing.Size(183, 436)
        '
        '锁定ToolStripMenuItem
        '
        Me.锁定ToolStripMenuItem.CheckOnClick = True
        Me.锁定ToolStripMenuItem.Name = "锁定ToolStripMenuItem"
        Me.锁定ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.锁定ToolStripMenuItem.Text = "锁定"
        '
        '转换ToolStripMenuItem
        '
        Me.转换ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.转换为DIVToolStripMenuItem, Me.转换为ULToolStripMenuItem, Me.转换为LIToolStripMenuItem, Me.转换为SPANToolStripMenuItem, Me.转换为FROMToolStripMenuItem})
        Me.转换ToolStripMenuItem.Name = "转换ToolStripMenuItem"
        Me.转换ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.转换ToolStripMenuItem.Text = "转换"
        '
        '转换为DIVToolStripMenuItem
        '
        Me.转换为DIVToolStripMenuItem.Name = "转换为DIVToolStripMenuItem"
        Me.转换为DIVToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.转换为DIVToolStripMenuItem.Text = "转换为DIV"
        '
        '转换为ULToolStripMenuItem
        '
        Me.转换为ULToolStripMenuItem.Name = "转换为ULToolStripMenuItem"
        Me.转换为ULToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.转换为ULToolStripMenuItem.Text = "转换为UL"
        '
        '转换为LIToolStripMenuItem
        '
        Me.转换为LIToolStripMenuItem.Name = "转换为LIToolStripMenuItem"
        Me.转换为LIToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.转换为LIToolStripMenuItem.Text = "转换为LI"
        '
        '转换为SPANToolStripMenuItem
        '
        Me.转换为SPANToolStripMenuItem.Name = "转换为SPANToolStripMenuItem"
        Me.转换为SPANToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.转换为SPANToolStripMenuItem.Text = "转换为SPAN"
        '
        '转换为FROMToolStripMenuItem
        '
        Me.转换为FROMToolStripMenuItem.Name = "转换为FROMToolStripMenuItem"
        Me.转换为FROMToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.转换为FROMToolStripMenuItem.Text = "转换为FROM"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(179, 6)
        '
        '背景ToolStripMenuItem
        '
        Me.背景ToolStripMenuItem.CheckOnClick = True
        Me.背景ToolStripMenuItem.Name = "背景ToolStripMenuItem"
        Me.背景ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.背景ToolStripMenuItem.Text = "背景"
        '
        '横向重复背景ToolStripMenuItem
        '
        Me.横向重复背景ToolStripMenuItem.CheckOnClick = True
        Me.横向重复背景ToolStripMenuItem.Name = "横向重复背景ToolStripMenuItem"
        Me.横向重复背景ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.横向重复背景ToolStripMenuItem.Text = "横向重复背景"
        '
        '纵向重复背景ToolStripMenuItem1
        '
        Me.纵向重复背景ToolStripMenuItem1.CheckOnClick = True
        Me.纵向重复背景ToolStripMenuItem1.Name = "纵向重复背景ToolStripMenuItem1"
        Me.纵向重复背景ToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.纵向重复背景ToolStripMenuItem1.Text = "纵向重复背景"
        '
        '图片ToolStripMenuItem
        '
        Me.图片ToolStripMenuItem.CheckOnClick = True
        Me.图片ToolStripMenuItem.Name = "图片ToolStripMenuItem"
        Me.图片ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.图片ToolStripMenuItem.Text = "图片"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(179, 6)
        '
        '插入ToolStripMenuItem
        '
        Me.插入ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.插入图片ToolStripMenuItem, Me.插入FLASH动画ToolStripMenuItem, Me.模板ToolStripMenuItem})
        Me.插入ToolStripMenuItem.Name = "插入ToolStripMenuItem"
        Me.插入ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.插入ToolStripMenuItem.Text = "插入"
        '
        '插入图片ToolStripMenuItem
        '
        Me.插入图片ToolStripMenuItem.Name = "插入图片ToolStripMenuItem"
        Me.插入图片ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.插入图片ToolStripMenuItem.Text = "图片"
        '
        '插入FLASH动画ToolStripMenuItem
        '
        Me.插入FLASH动画ToolStripMenuItem.Name = "插入FLASH动画ToolStripMenuItem"
        Me.插入FLASH动画ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.插入FLASH动画ToolStripMenuItem.Text = "FLASH动画"
        '
        '模板ToolStripMenuItem
        '
        Me.模板ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentToolStripMenuItem, Me.TitleToolStripMenuItem, Me.ToolStripMenuItem25})
        Me.模板ToolStripMenuItem.Name = "模板ToolStripMenuItem"
        Me.模板ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.模板ToolStripMenuItem.Text = "模板"
        '
        'ContentToolStripMenuItem
        '
        Me.ContentToolStripMenuItem.Name = "ContentToolStripMenuItem"
        Me.ContentToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ContentToolStripMenuItem.Text = "{content}"
        '
        'TitleToolStripMenuItem
        '
        Me.TitleToolStripMenuItem.Name = "TitleToolStripMenuItem"
        Me.TitleToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.TitleToolStripMenuItem.Text = "{cata_title}"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(158, 22)
        Me.ToolStripMenuItem25.Text = "{now_position}"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(179, 6)
        '
        '导出ToolStripMenuItem
        '
        Me.导出ToolStripMenuItem.Name = "导出ToolStripMenuItem"
        Me.导出ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.导出ToolStripMenuItem.Text = "导出切片"
        '
        '导出并编辑ToolStripMenuItem
        '
        Me.导出并编辑ToolStripMenuItem.Name = "导出并编辑ToolStripMenuItem"
        Me.导出并编辑ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.导出并编辑ToolStripMenuItem.Text = "导出切片并编辑"
        '
        '删除ToolStripMenuItem
        '
        Me.删除ToolStripMenuItem.Name = "删除ToolStripMenuItem"
        Me.删除ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.删除ToolStripMenuItem.Text = "删除切片"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(179, 6)
        '
        'IncludeToolStripMenuItem
        '
        Me.IncludeToolStripMenuItem.CheckOnClick = True
        Me.IncludeToolStripMenuItem.Name = "IncludeToolStripMenuItem"
        Me.IncludeToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.IncludeToolStripMenuItem.Text = "Include或控件"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(179, 6)
        '
        '缩放效果图和设计区
        '
        Me.缩放效果图和设计区.Name = "缩放效果图和设计区"
        Me.缩放效果图和设计区.Size = New System.Drawing.Size(182, 22)
        Me.缩放效果图和设计区.Text = "缩放效果图和设计区"
        '
        '自动规划当前切片ToolStripMenuItem
        '
        Me.自动规划当前切片ToolStripMenuItem.Name = "自动规划当前切片ToolStripMenuItem"
        Me.自动规划当前切片ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.自动规划当前切片ToolStripMenuItem.Text = "自动规划当前切片"
        '
        '文字识别ToolStripMenuItem
        '
        Me.文字识别ToolStripMenuItem.Name = "文字识别ToolStripMenuItem"
        Me.文字识别ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.文字识别ToolStripMenuItem.Text = "文字识别"
        '
        '自动划分纵向小栏目ToolStripMenuItem27
        '
        Me.自动划分纵向小栏目ToolStripMenuItem27.Name = "自动划分纵向小栏目ToolStripMenuItem27"
        Me.自动划分纵向小栏目ToolStripMenuItem27.Size = New System.Drawing.Size(182, 22)
        Me.自动划分纵向小栏目ToolStripMenuItem27.Text = "自动划分纵向小栏目"
        '
        '自动划分横向小栏目ToolStripMenuItem28
        '
        Me.自动划分横向小栏目ToolStripMenuItem28.Name = "自动划分横向小栏目ToolStripMenuItem28"
        Me.自动划分横向小栏目ToolStripMenuItem28.Size = New System.Drawing.Size(182, 22)
        Me.自动划分横向小栏目ToolStripMenuItem28.Text = "自动划分横向小栏目"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(179, 6)
        '
        '复制滑动门ToolStripMenuItem
        '
        Me.复制滑动门ToolStripMenuItem.Name = "复制滑动门ToolStripMenuItem"
        Me.复制滑动门ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.复制滑动门ToolStripMenuItem.Text = "复制滑动门"
        '
        '粘贴滑动门ToolStripMenuItem
        '
        Me.粘贴滑动门ToolStripMenuItem.Name = "粘贴滑动门ToolStripMenuItem"
        Me.粘贴滑动门ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.粘贴滑动门ToolStripMenuItem.Text = "粘贴滑动门"
        '
        'ctl_cut
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Name = "ctl_cut"
        Me.Size = New System.Drawing.Size(877, 589)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip_toolbar.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.RightToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.RightToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ts_show.ResumeLayout(False)
        Me.ts_show.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ContextMenuStrip切片.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stb_bl As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents stb_tmd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents stb_tmd10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_tmd100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl1000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl900 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl800 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl700 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl600 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stb_bl90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stb_bl2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Public WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsb_select As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_div As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton

    Friend WithEvents tsb_ul As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_li As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_move As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip_toolbar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 显示文本ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 隐藏文本ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton左对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton垂直居中对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton右对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton上对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton水平居中对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton下对齐 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton宽度一致 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton高度一致 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton完全相同 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton垂直间距相同 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton水平间距相同 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ContextMenuStrip切片 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 锁定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为DIVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为ULToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为LIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为SPANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为FROMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 背景ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 横向重复背景ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 纵向重复背景ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 图片ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 插入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 插入图片ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 插入FLASH动画ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 模板ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出并编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IncludeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 缩放效果图和设计区 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自动规划当前切片ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文字识别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自动划分纵向小栏目ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自动划分横向小栏目ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制滑动门ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴滑动门ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_show As System.Windows.Forms.ToolStrip
    Friend WithEvents ts_show_word As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsb_tmd As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsm_tmd_100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_tmd_80 As System.Windows.Forms.ToolStripMenuItem

End Class
