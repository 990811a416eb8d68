<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class picFlash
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
        Me.is_swf_switch_button_color = New welvidor.uc_select_color
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.is_swf_switch_content_type = New System.Windows.Forms.ComboBox
        Me.is_swf_switch_bg_color = New welvidor.uc_select_color
        Me.Label107 = New System.Windows.Forms.Label
        Me.is_swf_switch_color = New welvidor.uc_select_color
        Me.Label108 = New System.Windows.Forms.Label
        Me.is_swf_show_title = New System.Windows.Forms.CheckBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'is_swf_switch_button_color
        '
        Me.is_swf_switch_button_color.AutoSize = True
        Me.is_swf_switch_button_color.color = ""
        Me.is_swf_switch_button_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_swf_switch_button_color.Location = New System.Drawing.Point(107, 61)
        Me.is_swf_switch_button_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_swf_switch_button_color.Name = "is_swf_switch_button_color"
        Me.is_swf_switch_button_color.Size = New System.Drawing.Size(105, 21)
        Me.is_swf_switch_button_color.TabIndex = 98
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.PictureBox11)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.is_swf_switch_content_type)
        Me.GroupBox2.Controls.Add(Me.is_swf_switch_bg_color)
        Me.GroupBox2.Controls.Add(Me.Label107)
        Me.GroupBox2.Controls.Add(Me.is_swf_switch_color)
        Me.GroupBox2.Controls.Add(Me.Label108)
        Me.GroupBox2.Controls.Add(Me.is_swf_switch_button_color)
        Me.GroupBox2.Controls.Add(Me.is_swf_show_title)
        Me.GroupBox2.Controls.Add(Me.Label109)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(493, 87)
        Me.GroupBox2.TabIndex = 106
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox3.Location = New System.Drawing.Point(330, 65)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox3, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to display the titles you entered for each image while untick the" & _
                        " box to hide the titles you entered for each image.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox3.TabIndex = 112
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox2.Location = New System.Drawing.Point(213, 64)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox2, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a color for the switching button.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox2.TabIndex = 111
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox1.Location = New System.Drawing.Point(213, 42)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a font color for the titles of each image.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox1.TabIndex = 110
        Me.PictureBox1.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox11.Location = New System.Drawing.Point(213, 18)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox11, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here you can select a background color for the titles of each image.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.PictureBox11.TabIndex = 109
        Me.PictureBox11.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(382, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 43)
        Me.Button1.TabIndex = 107
        Me.Button1.Text = "Add Image"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'is_swf_switch_content_type
        '
        Me.is_swf_switch_content_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_swf_switch_content_type.FormattingEnabled = True
        Me.is_swf_switch_content_type.Items.AddRange(New Object() {"From File", "From Database"})
        Me.is_swf_switch_content_type.Location = New System.Drawing.Point(382, 16)
        Me.is_swf_switch_content_type.Name = "is_swf_switch_content_type"
        Me.is_swf_switch_content_type.Size = New System.Drawing.Size(105, 22)
        Me.is_swf_switch_content_type.TabIndex = 1
        '
        'is_swf_switch_bg_color
        '
        Me.is_swf_switch_bg_color.AutoSize = True
        Me.is_swf_switch_bg_color.color = ""
        Me.is_swf_switch_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_swf_switch_bg_color.Location = New System.Drawing.Point(107, 16)
        Me.is_swf_switch_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_swf_switch_bg_color.Name = "is_swf_switch_bg_color"
        Me.is_swf_switch_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_swf_switch_bg_color.TabIndex = 94
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(10, 20)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(96, 14)
        Me.Label107.TabIndex = 93
        Me.Label107.Text = "Background Color:"
        '
        'is_swf_switch_color
        '
        Me.is_swf_switch_color.AutoSize = True
        Me.is_swf_switch_color.color = ""
        Me.is_swf_switch_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_swf_switch_color.Location = New System.Drawing.Point(107, 39)
        Me.is_swf_switch_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_swf_switch_color.Name = "is_swf_switch_color"
        Me.is_swf_switch_color.Size = New System.Drawing.Size(105, 21)
        Me.is_swf_switch_color.TabIndex = 96
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(10, 43)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(57, 14)
        Me.Label108.TabIndex = 95
        Me.Label108.Text = "Title Color:"
        '
        'is_swf_show_title
        '
        Me.is_swf_show_title.AutoSize = True
        Me.is_swf_show_title.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_swf_show_title.Location = New System.Drawing.Point(250, 65)
        Me.is_swf_show_title.Name = "is_swf_show_title"
        Me.is_swf_show_title.Size = New System.Drawing.Size(83, 18)
        Me.SuperTooltip1.SetSuperTooltip(Me.is_swf_show_title, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to display the titles you entered for each image while untick the" & _
                        " box to hide the titles you entered for each image.", Nothing, Nothing, CType(18, DevComponents.DotNetBar.eTooltipColor)))
        Me.is_swf_show_title.TabIndex = 92
        Me.is_swf_show_title.Text = "Display Title"
        Me.is_swf_show_title.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(10, 65)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(69, 14)
        Me.Label109.TabIndex = 97
        Me.Label109.Text = "Button Color:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(248, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 14)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Image Switching Sources:"
        Me.Label1.Visible = False
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(330, 50)
        '
        'picFlash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "picFlash"
        Me.Size = New System.Drawing.Size(501, 93)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents is_swf_switch_button_color As welvidor.uc_select_color
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents is_swf_switch_bg_color As welvidor.uc_select_color
    Public WithEvents Label107 As System.Windows.Forms.Label
    Public WithEvents is_swf_switch_color As welvidor.uc_select_color
    Public WithEvents Label108 As System.Windows.Forms.Label
    Public WithEvents Label109 As System.Windows.Forms.Label
    Public WithEvents is_swf_show_title As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents is_swf_switch_content_type As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

End Class
