<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_js_action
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_js_action))
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.添加弹出提示 = New System.Windows.Forms.Button()
        Me.显示层 = New System.Windows.Forms.Button()
        Me.隐藏层 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextEditorControl1 = New ICSharpCode.TextEditor.TextEditorControl()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cm_richtext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem剪切 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem复制 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem粘贴 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem全选 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.cm_richtext.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button38
        '
        Me.Button38.AutoSize = True
        Me.Button38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button38.Location = New System.Drawing.Point(3, 3)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(246, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button38, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button38.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button38.TabIndex = 23
        Me.Button38.Tag = "13"
        Me.Button38.Text = "Use Selected Content to Change Target Content"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.AutoSize = True
        Me.Button37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button37.Location = New System.Drawing.Point(3, 3)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(189, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button37, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button37.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button37.TabIndex = 22
        Me.Button37.Tag = "1"
        Me.Button37.Text = "Change Selected Background to"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.AutoSize = True
        Me.Button36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button36.Location = New System.Drawing.Point(198, 3)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(159, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button36, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button36.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button36.TabIndex = 21
        Me.Button36.Tag = "2"
        Me.Button36.Text = "Change Selected Image to"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.AutoSize = True
        Me.Button33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button33.Location = New System.Drawing.Point(363, 3)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(261, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button33, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button33.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button33.TabIndex = 20
        Me.Button33.Tag = "3"
        Me.Button33.Text = "Use Selected Image to Change Target Image"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.AutoSize = True
        Me.Button27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button27.Location = New System.Drawing.Point(417, 34)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(261, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button27, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button27.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button27.TabIndex = 19
        Me.Button27.Tag = "7"
        Me.Button27.Text = "Use External Image to Change Target Image"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button7.Location = New System.Drawing.Point(120, 34)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(291, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button7, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button7.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button7.TabIndex = 18
        Me.Button7.Tag = "6"
        Me.Button7.Text = "Use External Image to Change Target Background"
        Me.Button7.UseVisualStyleBackColor = True
        '
        '添加弹出提示
        '
        Me.添加弹出提示.AutoSize = True
        Me.添加弹出提示.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.添加弹出提示.Location = New System.Drawing.Point(112, 34)
        Me.添加弹出提示.Name = "添加弹出提示"
        Me.添加弹出提示.Size = New System.Drawing.Size(105, 25)
        Me.添加弹出提示.TabIndex = 17
        Me.添加弹出提示.Text = "Add Popups Tips"
        Me.添加弹出提示.UseVisualStyleBackColor = True
        Me.添加弹出提示.Visible = False
        '
        '显示层
        '
        Me.显示层.AutoSize = True
        Me.显示层.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.显示层.Location = New System.Drawing.Point(120, 3)
        Me.显示层.Name = "显示层"
        Me.显示层.Size = New System.Drawing.Size(105, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.显示层, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "This happens when you click the selected slice then the hidden slice will be dis" & _
                    "played.", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.显示层.TabIndex = 16
        Me.显示层.Tag = "11"
        Me.显示层.Text = "Display Slice"
        Me.显示层.UseVisualStyleBackColor = True
        '
        '隐藏层
        '
        Me.隐藏层.AutoSize = True
        Me.隐藏层.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.隐藏层.Location = New System.Drawing.Point(3, 3)
        Me.隐藏层.Name = "隐藏层"
        Me.隐藏层.Size = New System.Drawing.Size(111, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.隐藏层, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "This happens when you click the selected slice then the slice itself or the other s" & _
                    "lice will be hidden.", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.隐藏层.TabIndex = 15
        Me.隐藏层.Tag = "10"
        Me.隐藏层.Text = "Hide Slice"
        Me.隐藏层.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(630, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(291, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button1.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button1.TabIndex = 24
        Me.Button1.Tag = "4"
        Me.Button1.Text = "Use Selected Image to Change Target Background"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(3, 34)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(142, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button2, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button2.TabIndex = 25
        Me.Button2.Tag = "15"
        Me.Button2.Text = "Change Link of Any Layer"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(255, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(199, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button3, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button3.TabIndex = 26
        Me.Button3.Tag = "14"
        Me.Button3.Text = "Change Selected Slice’s innerHTML to"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(114, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(111, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button4, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button4.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button4.TabIndex = 28
        Me.Button4.Tag = "18"
        Me.Button4.Text = "Add to Favorites"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(3, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(105, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button5, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button5.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button5.TabIndex = 27
        Me.Button5.Tag = "17"
        Me.Button5.Text = "Set As Homepage"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(3, 34)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(103, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button6, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button6.TabIndex = 29
        Me.Button6.Tag = "19"
        Me.Button6.Text = "Redirect URL"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.AutoSize = True
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(3, 34)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(222, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button8, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "Switch to Display or Hide Layer", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button8.TabIndex = 30
        Me.Button8.Tag = "12"
        Me.Button8.Text = "Switch to Display or Hide Layer"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.AutoSize = True
        Me.Button35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button35.Location = New System.Drawing.Point(684, 34)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(165, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button35, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "If you don't want to add the previous features to your image (The slice you've set" & _
                    " as image attribute), select the image and click this button to restore the imag" & _
                    "e to its original state.", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button35.TabIndex = 31
        Me.Button35.Tag = "8"
        Me.Button35.Text = "Restore to Original Image"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel5)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 84)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hide or Display Slice"
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Controls.Add(Me.隐藏层)
        Me.FlowLayoutPanel5.Controls.Add(Me.显示层)
        Me.FlowLayoutPanel5.Controls.Add(Me.Button8)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(228, 65)
        Me.FlowLayoutPanel5.TabIndex = 31
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox2.Location = New System.Drawing.Point(723, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(237, 84)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Others"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Button5)
        Me.FlowLayoutPanel3.Controls.Add(Me.Button4)
        Me.FlowLayoutPanel3.Controls.Add(Me.Button6)
        Me.FlowLayoutPanel3.Controls.Add(Me.添加弹出提示)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(231, 65)
        Me.FlowLayoutPanel3.TabIndex = 30
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(961, 83)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Image and Background"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Button37)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button36)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button33)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button10)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button7)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button27)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button35)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button20)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(955, 64)
        Me.FlowLayoutPanel1.TabIndex = 33
        '
        'Button10
        '
        Me.Button10.AutoSize = True
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(3, 34)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(111, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button10, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button10.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button10.TabIndex = 32
        Me.Button10.Tag = "5"
        Me.Button10.Text = "Empty Background"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.AutoSize = True
        Me.Button20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button20.Location = New System.Drawing.Point(3, 65)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(195, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button20, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", resources.GetString("Button20.SuperTooltip"), Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button20.TabIndex = 33
        Me.Button20.Tag = "9"
        Me.Button20.Text = "Restore to Original Background"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox4.Location = New System.Drawing.Point(243, 92)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(474, 85)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Content and Link"
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Button38)
        Me.FlowLayoutPanel4.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel4.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel4.Controls.Add(Me.Button9)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(468, 66)
        Me.FlowLayoutPanel4.TabIndex = 28
        '
        'Button9
        '
        Me.Button9.AutoSize = True
        Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button9.Location = New System.Drawing.Point(151, 34)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(261, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button9, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button9.TabIndex = 27
        Me.Button9.Tag = "16"
        Me.Button9.Text = "Change Selected Layer's innerHTML by AJAX"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 182)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(960, 54)
        Me.GroupBox5.TabIndex = 36
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "JavaScript Validation"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Button11)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button12)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button13)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button14)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button15)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button16)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button17)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(954, 35)
        Me.FlowLayoutPanel2.TabIndex = 26
        '
        'Button11
        '
        Me.Button11.AutoSize = True
        Me.Button11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button11.Location = New System.Drawing.Point(3, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(105, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button11, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button11.TabIndex = 19
        Me.Button11.Tag = "20"
        Me.Button11.Text = "Null Validation"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.AutoSize = True
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(114, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(105, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button12, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button12.TabIndex = 20
        Me.Button12.Tag = "21"
        Me.Button12.Text = "Date Validation"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.AutoSize = True
        Me.Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button13.Location = New System.Drawing.Point(225, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(123, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button13, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button13.TabIndex = 21
        Me.Button13.Tag = "22"
        Me.Button13.Text = "Integer Validation"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.AutoSize = True
        Me.Button14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button14.Location = New System.Drawing.Point(354, 3)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(111, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button14, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button14.TabIndex = 22
        Me.Button14.Tag = "23"
        Me.Button14.Text = "Email Validation"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.AutoSize = True
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(471, 3)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(99, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button15, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button15.TabIndex = 23
        Me.Button15.Tag = "24"
        Me.Button15.Text = "URL Validation"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.AutoSize = True
        Me.Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button16.Location = New System.Drawing.Point(576, 3)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(153, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button16, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button16.TabIndex = 24
        Me.Button16.Tag = "25"
        Me.Button16.Text = "Bank Account Validation"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.AutoSize = True
        Me.Button17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button17.Location = New System.Drawing.Point(735, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(135, 25)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button17, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "<a href='http://www.tutorials.example'>View the tutorial</a>", "", Nothing, Global.welvidor.My.Resources.Resources._20130611094253376_easyicon_net_16, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.Button17.TabIndex = 25
        Me.Button17.Tag = "26"
        Me.Button17.Text = " Checkbox Validation"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextEditorControl1)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(964, 170)
        Me.GroupBox6.TabIndex = 37
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "User Defined"
        '
        'TextEditorControl1
        '
        Me.TextEditorControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEditorControl1.IsReadOnly = False
        Me.TextEditorControl1.Location = New System.Drawing.Point(3, 16)
        Me.TextEditorControl1.Name = "TextEditorControl1"
        Me.TextEditorControl1.Size = New System.Drawing.Size(958, 151)
        Me.TextEditorControl1.TabIndex = 0
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(518, 447)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(69, 23)
        Me.Button19.TabIndex = 2
        Me.Button19.Text = "Cancel"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(402, 447)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(69, 23)
        Me.Button18.TabIndex = 1
        Me.Button18.Text = "Confirm"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'cm_richtext
        '
        Me.cm_richtext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem剪切, Me.ToolStripMenuItem复制, Me.ToolStripMenuItem粘贴, Me.ToolStripMenuItem全选})
        Me.cm_richtext.Name = "cm_richtext"
        Me.cm_richtext.Size = New System.Drawing.Size(127, 92)
        '
        'ToolStripMenuItem剪切
        '
        Me.ToolStripMenuItem剪切.Name = "ToolStripMenuItem剪切"
        Me.ToolStripMenuItem剪切.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem剪切.Text = "Cut"
        '
        'ToolStripMenuItem复制
        '
        Me.ToolStripMenuItem复制.Name = "ToolStripMenuItem复制"
        Me.ToolStripMenuItem复制.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem复制.Text = "Copy"
        '
        'ToolStripMenuItem粘贴
        '
        Me.ToolStripMenuItem粘贴.Name = "ToolStripMenuItem粘贴"
        Me.ToolStripMenuItem粘贴.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem粘贴.Text = "Paste"
        '
        'ToolStripMenuItem全选
        '
        Me.ToolStripMenuItem全选.Name = "ToolStripMenuItem全选"
        Me.ToolStripMenuItem全选.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem全选.Text = "Select All"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 12)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox6)
        Me.SplitContainer1.Size = New System.Drawing.Size(964, 429)
        Me.SplitContainer1.SplitterDistance = 255
        Me.SplitContainer1.TabIndex = 38
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(330, 200)
        '
        'dlg_js_action
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(988, 482)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button18)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Name = "dlg_js_action"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add JavaScript Actions"
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.cm_richtext.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents 添加弹出提示 As System.Windows.Forms.Button
    Friend WithEvents 显示层 As System.Windows.Forms.Button
    Friend WithEvents 隐藏层 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents cm_richtext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem剪切 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem复制 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem粘贴 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem全选 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextEditorControl1 As ICSharpCode.TextEditor.TextEditorControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Button20 As System.Windows.Forms.Button
End Class
