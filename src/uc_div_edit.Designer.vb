<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_div_edit
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Ctl_cut1 = New welvidor.ctl_cut
        Me.ContextMenuStrip切片 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.锁定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.粘贴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.转换ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为DIVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为ULToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为LIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为FROMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为H1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为h2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为h3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为h4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为h5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转换为h6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator
        Me.背景ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.横向重复背景ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.纵向重复背景ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.图片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.插入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.插入图片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.插入FLASH动画ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.模板ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator
        Me.导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.导出并编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.删除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.IncludeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator
        Me.缩放效果图和设计区 = New System.Windows.Forms.ToolStripMenuItem
        Me.自动规划当前切片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.文字识别ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Uc_property1 = New welvidor.uc_property
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ContextMenuStrip切片.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Uc_property1)
        Me.SplitContainer1.Size = New System.Drawing.Size(930, 480)
        Me.SplitContainer1.SplitterDistance = 315
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Ctl_cut1)
        Me.SplitContainer2.Size = New System.Drawing.Size(930, 315)
        Me.SplitContainer2.SplitterDistance = 97
        Me.SplitContainer2.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.HotTracking = True
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(97, 315)
        Me.TreeView1.TabIndex = 0
        '
        'Ctl_cut1
        '
        Me.Ctl_cut1.AutoAlign = True
        Me.Ctl_cut1.ContextMenuStrip = Me.ContextMenuStrip切片
        Me.Ctl_cut1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ctl_cut1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Ctl_cut1.is_dlg = False
        Me.Ctl_cut1.is_in_selected = False
        Me.Ctl_cut1.Location = New System.Drawing.Point(0, 0)
        Me.Ctl_cut1.Name = "Ctl_cut1"
        Me.Ctl_cut1.show_help_line = False
        Me.Ctl_cut1.Size = New System.Drawing.Size(829, 315)
        Me.Ctl_cut1.TabIndex = 0
        Me.Ctl_cut1.transparency = 0
        Me.Ctl_cut1.view_percent = 0
        '
        'ContextMenuStrip切片
        '
        Me.ContextMenuStrip切片.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.锁定ToolStripMenuItem, Me.复制ToolStripMenuItem, Me.粘贴ToolStripMenuItem, Me.ToolStripMenuItem1, Me.转换ToolStripMenuItem, Me.ToolStripMenuItem16, Me.背景ToolStripMenuItem, Me.横向重复背景ToolStripMenuItem, Me.纵向重复背景ToolStripMenuItem1, Me.图片ToolStripMenuItem, Me.ToolStripMenuItem12, Me.插入ToolStripMenuItem, Me.ToolStripMenuItem20, Me.导出ToolStripMenuItem, Me.导出并编辑ToolStripMenuItem, Me.删除ToolStripMenuItem, Me.ToolStripMenuItem7, Me.IncludeToolStripMenuItem, Me.ToolStripMenuItem22, Me.缩放效果图和设计区, Me.自动规划当前切片ToolStripMenuItem, Me.文字识别ToolStripMenuItem})
        Me.ContextMenuStrip切片.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip切片.Size = New System.Drawing.Size(281, 392)
        '
        '锁定ToolStripMenuItem
        '
        Me.锁定ToolStripMenuItem.CheckOnClick = True
        Me.锁定ToolStripMenuItem.Name = "锁定ToolStripMenuItem"
        Me.锁定ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.锁定ToolStripMenuItem.Text = "Lock"
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.复制ToolStripMenuItem.Text = "Copy"
        '
        '粘贴ToolStripMenuItem
        '
        Me.粘贴ToolStripMenuItem.Name = "粘贴ToolStripMenuItem"
        Me.粘贴ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.粘贴ToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(277, 6)
        '
        '转换ToolStripMenuItem
        '
        Me.转换ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.转换为DIVToolStripMenuItem, Me.转换为ULToolStripMenuItem, Me.转换为LIToolStripMenuItem, Me.ToolStripMenuItem2, Me.转换为FROMToolStripMenuItem, Me.AToolStripMenuItem, Me.转换为PToolStripMenuItem, Me.转换为H1ToolStripMenuItem, Me.转换为h2ToolStripMenuItem, Me.转换为h3ToolStripMenuItem, Me.转换为h4ToolStripMenuItem, Me.转换为h5ToolStripMenuItem, Me.转换为h6ToolStripMenuItem})
        Me.转换ToolStripMenuItem.Name = "转换ToolStripMenuItem"
        Me.转换ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.转换ToolStripMenuItem.Text = "Convert to"
        '
        '转换为DIVToolStripMenuItem
        '
        Me.转换为DIVToolStripMenuItem.Name = "转换为DIVToolStripMenuItem"
        Me.转换为DIVToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为DIVToolStripMenuItem.Text = "DIV"
        '
        '转换为ULToolStripMenuItem
        '
        Me.转换为ULToolStripMenuItem.Name = "转换为ULToolStripMenuItem"
        Me.转换为ULToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为ULToolStripMenuItem.Text = "UL"
        '
        '转换为LIToolStripMenuItem
        '
        Me.转换为LIToolStripMenuItem.Name = "转换为LIToolStripMenuItem"
        Me.转换为LIToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为LIToolStripMenuItem.Text = "LI"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem2.Text = "SPAN"
        '
        '转换为FROMToolStripMenuItem
        '
        Me.转换为FROMToolStripMenuItem.Name = "转换为FROMToolStripMenuItem"
        Me.转换为FROMToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为FROMToolStripMenuItem.Text = "FROM"
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.AToolStripMenuItem.Text = "A"
        '
        '转换为PToolStripMenuItem
        '
        Me.转换为PToolStripMenuItem.Name = "转换为PToolStripMenuItem"
        Me.转换为PToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为PToolStripMenuItem.Text = "P"
        '
        '转换为H1ToolStripMenuItem
        '
        Me.转换为H1ToolStripMenuItem.Name = "转换为H1ToolStripMenuItem"
        Me.转换为H1ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为H1ToolStripMenuItem.Text = "H1"
        '
        '转换为h2ToolStripMenuItem
        '
        Me.转换为h2ToolStripMenuItem.Name = "转换为h2ToolStripMenuItem"
        Me.转换为h2ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为h2ToolStripMenuItem.Text = "H2"
        '
        '转换为h3ToolStripMenuItem
        '
        Me.转换为h3ToolStripMenuItem.Name = "转换为h3ToolStripMenuItem"
        Me.转换为h3ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为h3ToolStripMenuItem.Text = "H3"
        '
        '转换为h4ToolStripMenuItem
        '
        Me.转换为h4ToolStripMenuItem.Name = "转换为h4ToolStripMenuItem"
        Me.转换为h4ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为h4ToolStripMenuItem.Text = "H4"
        '
        '转换为h5ToolStripMenuItem
        '
        Me.转换为h5ToolStripMenuItem.Name = "转换为h5ToolStripMenuItem"
        Me.转换为h5ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为h5ToolStripMenuItem.Text = "H5"
        '
        '转换为h6ToolStripMenuItem
        '
        Me.转换为h6ToolStripMenuItem.Name = "转换为h6ToolStripMenuItem"
        Me.转换为h6ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.转换为h6ToolStripMenuItem.Text = "H6"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(277, 6)
        '
        '背景ToolStripMenuItem
        '
        Me.背景ToolStripMenuItem.CheckOnClick = True
        Me.背景ToolStripMenuItem.Name = "背景ToolStripMenuItem"
        Me.背景ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.背景ToolStripMenuItem.Text = "Background"
        '
        '横向重复背景ToolStripMenuItem
        '
        Me.横向重复背景ToolStripMenuItem.CheckOnClick = True
        Me.横向重复背景ToolStripMenuItem.Name = "横向重复背景ToolStripMenuItem"
        Me.横向重复背景ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.横向重复背景ToolStripMenuItem.Text = "Background Repeated Horizontally"
        '
        '纵向重复背景ToolStripMenuItem1
        '
        Me.纵向重复背景ToolStripMenuItem1.CheckOnClick = True
        Me.纵向重复背景ToolStripMenuItem1.Name = "纵向重复背景ToolStripMenuItem1"
        Me.纵向重复背景ToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.纵向重复背景ToolStripMenuItem1.Text = "Background Repeated Vertically"
        '
        '图片ToolStripMenuItem
        '
        Me.图片ToolStripMenuItem.CheckOnClick = True
        Me.图片ToolStripMenuItem.Name = "图片ToolStripMenuItem"
        Me.图片ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.图片ToolStripMenuItem.Text = "Image"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(277, 6)
        '
        '插入ToolStripMenuItem
        '
        Me.插入ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.插入图片ToolStripMenuItem, Me.插入FLASH动画ToolStripMenuItem, Me.模板ToolStripMenuItem})
        Me.插入ToolStripMenuItem.Name = "插入ToolStripMenuItem"
        Me.插入ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.插入ToolStripMenuItem.Text = "Insert"
        '
        '插入图片ToolStripMenuItem
        '
        Me.插入图片ToolStripMenuItem.Name = "插入图片ToolStripMenuItem"
        Me.插入图片ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.插入图片ToolStripMenuItem.Text = "Image"
        '
        '插入FLASH动画ToolStripMenuItem
        '
        Me.插入FLASH动画ToolStripMenuItem.Name = "插入FLASH动画ToolStripMenuItem"
        Me.插入FLASH动画ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.插入FLASH动画ToolStripMenuItem.Text = "Flash Animation"
        '
        '模板ToolStripMenuItem
        '
        Me.模板ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentToolStripMenuItem, Me.TitleToolStripMenuItem, Me.ToolStripMenuItem25})
        Me.模板ToolStripMenuItem.Name = "模板ToolStripMenuItem"
        Me.模板ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.模板ToolStripMenuItem.Text = "Templates"
        '
        'ContentToolStripMenuItem
        '
        Me.ContentToolStripMenuItem.Name = "ContentToolStripMenuItem"
        Me.ContentToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ContentToolStripMenuItem.Text = "{content}"
        '
        'TitleToolStripMenuItem
        '
        Me.TitleToolStripMenuItem.Name = "TitleToolStripMenuItem"
        Me.TitleToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TitleToolStripMenuItem.Text = "{cata_title}"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem25.Text = "{now_position}"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(277, 6)
        '
        '导出ToolStripMenuItem
        '
        Me.导出ToolStripMenuItem.Name = "导出ToolStripMenuItem"
        Me.导出ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.导出ToolStripMenuItem.Text = "Export Image Slice"
        '
        '导出并编辑ToolStripMenuItem
        '
        Me.导出并编辑ToolStripMenuItem.Name = "导出并编辑ToolStripMenuItem"
        Me.导出并编辑ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.导出并编辑ToolStripMenuItem.Text = "Export and Edit Image Slice"
        '
        '删除ToolStripMenuItem
        '
        Me.删除ToolStripMenuItem.Name = "删除ToolStripMenuItem"
        Me.删除ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.删除ToolStripMenuItem.Text = "Delete Image Slice"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(277, 6)
        Me.ToolStripMenuItem7.Visible = False
        '
        'IncludeToolStripMenuItem
        '
        Me.IncludeToolStripMenuItem.CheckOnClick = True
        Me.IncludeToolStripMenuItem.Name = "IncludeToolStripMenuItem"
        Me.IncludeToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.IncludeToolStripMenuItem.Text = "Include或控件"
        Me.IncludeToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(277, 6)
        Me.ToolStripMenuItem22.Visible = False
        '
        '缩放效果图和设计区
        '
        Me.缩放效果图和设计区.Name = "缩放效果图和设计区"
        Me.缩放效果图和设计区.Size = New System.Drawing.Size(280, 22)
        Me.缩放效果图和设计区.Text = "缩放效果图和设计区"
        Me.缩放效果图和设计区.Visible = False
        '
        '自动规划当前切片ToolStripMenuItem
        '
        Me.自动规划当前切片ToolStripMenuItem.Name = "自动规划当前切片ToolStripMenuItem"
        Me.自动规划当前切片ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.自动规划当前切片ToolStripMenuItem.Text = "自动规划当前切片"
        Me.自动规划当前切片ToolStripMenuItem.Visible = False
        '
        '文字识别ToolStripMenuItem
        '
        Me.文字识别ToolStripMenuItem.Name = "文字识别ToolStripMenuItem"
        Me.文字识别ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.文字识别ToolStripMenuItem.Text = "文字识别"
        Me.文字识别ToolStripMenuItem.Visible = False
        '
        'Uc_property1
        '
        Me.Uc_property1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_property1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Uc_property1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Uc_property1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_property1.Name = "Uc_property1"
        Me.Uc_property1.Size = New System.Drawing.Size(930, 161)
        Me.Uc_property1.TabIndex = 0
        '
        'uc_div_edit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.SplitContainer1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uc_div_edit"
        Me.Size = New System.Drawing.Size(930, 480)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ContextMenuStrip切片.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Ctl_cut1 As welvidor.ctl_cut
    Friend WithEvents Uc_property1 As welvidor.uc_property
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents ContextMenuStrip切片 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 锁定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为DIVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为ULToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为LIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 转换为FROMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为H1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为h2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为h3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为h4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为h5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转换为h6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

End Class
