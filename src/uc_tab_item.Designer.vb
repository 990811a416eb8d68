<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_tab_item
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_tab_item))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.not_select_bg = New welvidor.uc_img_select
        Me.Label4 = New System.Windows.Forms.Label
        Me.select_bg = New welvidor.uc_img_select
        Me.w = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.url_target = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.url = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.caption = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.selected_condition = New ICSharpCode.TextEditor.TextEditorControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBox20)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.not_select_bg)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.select_bg)
        Me.Panel1.Controls.Add(Me.w)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.url_target)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.url)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.caption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Location = New System.Drawing.Point(6, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 54)
        Me.Panel1.TabIndex = 54
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(639, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 14)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "px"
        '
        'not_select_bg
        '
        Me.not_select_bg.AutoSize = True
        Me.not_select_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.not_select_bg.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.not_select_bg.Location = New System.Drawing.Point(482, 29)
        Me.not_select_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.not_select_bg.Name = "not_select_bg"
        Me.not_select_bg.Size = New System.Drawing.Size(172, 22)
        Me.not_select_bg.TabIndex = 75
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(325, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 14)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Unselected Background Image:"
        '
        'select_bg
        '
        Me.select_bg.AutoSize = True
        Me.select_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.select_bg.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.select_bg.Location = New System.Drawing.Point(144, 29)
        Me.select_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.select_bg.Name = "select_bg"
        Me.select_bg.Size = New System.Drawing.Size(160, 22)
        Me.select_bg.TabIndex = 73
        '
        'w
        '
        Me.w.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.w.Location = New System.Drawing.Point(596, 6)
        Me.w.Name = "w"
        Me.w.Size = New System.Drawing.Size(41, 20)
        Me.w.TabIndex = 56
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(560, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 14)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Width:"
        '
        'url_target
        '
        Me.url_target.FormattingEnabled = True
        Me.url_target.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.url_target.Items.AddRange(New Object() {"_self", "_parent", "_blank", "_top"})
        Me.url_target.Location = New System.Drawing.Point(458, 5)
        Me.url_target.Name = "url_target"
        Me.url_target.Size = New System.Drawing.Size(79, 22)
        Me.url_target.TabIndex = 54
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(416, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 14)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Target:"
        '
        'url
        '
        Me.url.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.url.Location = New System.Drawing.Point(195, 6)
        Me.url.Name = "url"
        Me.url.Size = New System.Drawing.Size(154, 20)
        Me.url.TabIndex = 48
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(168, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 14)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Link:"
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(349, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(21, 23)
        Me.Button8.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.Button8, "Select")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button9.Location = New System.Drawing.Point(370, 5)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(21, 23)
        Me.Button9.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.Button9, "Clear")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'caption
        '
        Me.caption.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.caption.Location = New System.Drawing.Point(32, 6)
        Me.caption.Name = "caption"
        Me.caption.Size = New System.Drawing.Size(112, 20)
        Me.caption.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Title:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(3, 33)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(144, 14)
        Me.Label74.TabIndex = 72
        Me.Label74.Text = "Selected Background Image:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(694, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 54)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this button to add drop-down menu effect to the current title item,<a href='http://www.vendor.example'>view when and how to do this >></a>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "Drop-down Menu Settings"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'selected_condition
        '
        Me.selected_condition.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.selected_condition.IsReadOnly = False
        Me.selected_condition.Location = New System.Drawing.Point(809, 22)
        Me.selected_condition.Name = "selected_condition"
        Me.selected_condition.ShowLineNumbers = False
        Me.selected_condition.ShowMatchingBracket = False
        Me.selected_condition.Size = New System.Drawing.Size(108, 51)
        Me.selected_condition.TabIndex = 56
        Me.selected_condition.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(788, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 54)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "选中条件"
        Me.Label5.Visible = False
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(330, 50)
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox20.Location = New System.Drawing.Point(145, 8)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox20, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Please enter the title text into this field.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox20.TabIndex = 108
        Me.PictureBox20.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox1.Location = New System.Drawing.Point(391, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can add link to the title text.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox1.TabIndex = 109
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox2.Location = New System.Drawing.Point(304, 32)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox2, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a background image for the current title item when it is se" & _
                    "lected. Note: ""Selected"" means when a user’s mouse hovers over or click the title" & _
                    " item. View when and how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox2.TabIndex = 110
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox3.Location = New System.Drawing.Point(656, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox3, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox3.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox3.TabIndex = 111
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox4.Location = New System.Drawing.Point(538, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox4, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select the link target", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox4.TabIndex = 112
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox5.Location = New System.Drawing.Point(656, 9)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox5, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the width of the current title item, view when and how to do t" & _
                    "his >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox5.TabIndex = 113
        Me.PictureBox5.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.selected_condition)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(923, 77)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Title Item Settings"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox6.Location = New System.Drawing.Point(134, -1)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox6, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", """Current Title Item"" means the title item of the current tabpage. Note: All the" & _
                    " settings below will be only applied to the title item of the current tabpage.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox6.TabIndex = 109
        Me.PictureBox6.TabStop = False
        '
        'uc_tab_item
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uc_tab_item"
        Me.Size = New System.Drawing.Size(926, 80)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents not_select_bg As welvidor.uc_img_select
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents select_bg As welvidor.uc_img_select
    Friend WithEvents w As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents url_target As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents url As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents caption As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents selected_condition As ICSharpCode.TextEditor.TextEditorControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox

End Class
