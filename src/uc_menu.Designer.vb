<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_menu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_menu))
        Me.menu_title = New System.Windows.Forms.TextBox
        Me.menu_link = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.template_item_field_title = New System.Windows.Forms.ComboBox
        Me.para_field = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.data_table = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.url_target = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.is_link_function = New System.Windows.Forms.CheckBox
        Me.para_value_field = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.data_tj = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.url_target1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.menu_link1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'menu_title
        '
        Me.menu_title.ForeColor = System.Drawing.Color.Black
        Me.menu_title.Location = New System.Drawing.Point(42, 5)
        Me.menu_title.Name = "menu_title"
        Me.menu_title.Size = New System.Drawing.Size(87, 20)
        Me.menu_title.TabIndex = 0
        '
        'menu_link
        '
        Me.menu_link.ForeColor = System.Drawing.Color.Black
        Me.menu_link.Location = New System.Drawing.Point(791, 6)
        Me.menu_link.Name = "menu_link"
        Me.menu_link.Size = New System.Drawing.Size(90, 20)
        Me.menu_link.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Title:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(765, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "URL:"
        '
        'Button9
        '
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Image = Global.welvidor.My.Resources.Resources._20130302073924179_easyicon_cn_16
        Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button9.Location = New System.Drawing.Point(901, 5)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(21, 23)
        Me.Button9.TabIndex = 44
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = Global.welvidor.My.Resources.Resources.mouse_select
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(881, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(21, 23)
        Me.Button8.TabIndex = 43
        Me.Button8.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(5, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 45
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'template_item_field_title
        '
        Me.template_item_field_title.ForeColor = System.Drawing.Color.Black
        Me.template_item_field_title.FormattingEnabled = True
        Me.template_item_field_title.Location = New System.Drawing.Point(689, 6)
        Me.template_item_field_title.Name = "template_item_field_title"
        Me.template_item_field_title.Size = New System.Drawing.Size(70, 22)
        Me.template_item_field_title.TabIndex = 63
        '
        'para_field
        '
        Me.para_field.ForeColor = System.Drawing.Color.Black
        Me.para_field.FormattingEnabled = True
        Me.para_field.Location = New System.Drawing.Point(389, 6)
        Me.para_field.Name = "para_field"
        Me.para_field.Size = New System.Drawing.Size(73, 22)
        Me.para_field.TabIndex = 64
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(470, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 14)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "Parameter Value:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(324, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 14)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Parameters:"
        '
        'data_table
        '
        Me.data_table.ForeColor = System.Drawing.Color.Black
        Me.data_table.Location = New System.Drawing.Point(40, 6)
        Me.data_table.Name = "data_table"
        Me.data_table.Size = New System.Drawing.Size(72, 20)
        Me.data_table.TabIndex = 65
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(5, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 14)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Table:"
        '
        'url_target
        '
        Me.url_target.ForeColor = System.Drawing.Color.Black
        Me.url_target.FormattingEnabled = True
        Me.url_target.Items.AddRange(New Object() {"_self", "_parent", "_blank", "_top"})
        Me.url_target.Location = New System.Drawing.Point(967, 6)
        Me.url_target.Name = "url_target"
        Me.url_target.Size = New System.Drawing.Size(69, 22)
        Me.url_target.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(926, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 14)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Target:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.is_link_function)
        Me.Panel1.Controls.Add(Me.para_value_field)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.data_table)
        Me.Panel1.Controls.Add(Me.url_target)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.data_tj)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.para_field)
        Me.Panel1.Controls.Add(Me.menu_link)
        Me.Panel1.Controls.Add(Me.template_item_field_title)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(20, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1136, 32)
        Me.Panel1.TabIndex = 72
        '
        'is_link_function
        '
        Me.is_link_function.AutoSize = True
        Me.is_link_function.Location = New System.Drawing.Point(1044, 8)
        Me.is_link_function.Name = "is_link_function"
        Me.is_link_function.Size = New System.Drawing.Size(89, 18)
        Me.is_link_function.TabIndex = 79
        Me.is_link_function.Text = "Link Function"
        Me.is_link_function.UseVisualStyleBackColor = True
        '
        'para_value_field
        '
        Me.para_value_field.ForeColor = System.Drawing.Color.Black
        Me.para_value_field.FormattingEnabled = True
        Me.para_value_field.Location = New System.Drawing.Point(559, 6)
        Me.para_value_field.Name = "para_value_field"
        Me.para_value_field.Size = New System.Drawing.Size(70, 22)
        Me.para_value_field.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.para_value_field, "用于显示在菜单名称")
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = Global.welvidor.My.Resources.Resources._20130302073924179_easyicon_cn_16
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(293, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 23)
        Me.Button1.TabIndex = 76
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = Global.welvidor.My.Resources.Resources.mouse_select
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(273, 5)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(21, 23)
        Me.Button15.TabIndex = 75
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(112, 5)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 23)
        Me.Button10.TabIndex = 67
        Me.Button10.UseVisualStyleBackColor = True
        '
        'data_tj
        '
        Me.data_tj.ForeColor = System.Drawing.Color.Black
        Me.data_tj.Location = New System.Drawing.Point(191, 6)
        Me.data_tj.Name = "data_tj"
        Me.data_tj.Size = New System.Drawing.Size(82, 20)
        Me.data_tj.TabIndex = 74
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(138, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 14)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Condition:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(636, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 14)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Title Field:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.url_target1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.menu_title)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.menu_link1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(20, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(479, 30)
        Me.Panel2.TabIndex = 73
        '
        'url_target1
        '
        Me.url_target1.ForeColor = System.Drawing.Color.Black
        Me.url_target1.FormattingEnabled = True
        Me.url_target1.Items.AddRange(New Object() {"_self", "_parent", "_blank", "_top"})
        Me.url_target1.Location = New System.Drawing.Point(381, 5)
        Me.url_target1.Name = "url_target1"
        Me.url_target1.Size = New System.Drawing.Size(69, 22)
        Me.url_target1.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(342, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 14)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Target:"
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(312, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 23)
        Me.Button2.TabIndex = 75
        Me.Button2.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.Button2, "Clear")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(292, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(21, 23)
        Me.Button3.TabIndex = 74
        Me.Button3.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.Button3, "Select")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'menu_link1
        '
        Me.menu_link1.ForeColor = System.Drawing.Color.Black
        Me.menu_link1.Location = New System.Drawing.Point(163, 5)
        Me.menu_link1.Name = "menu_link1"
        Me.menu_link1.Size = New System.Drawing.Size(127, 20)
        Me.menu_link1.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(133, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 14)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "URL:"
        '
        'ToolTip1
        '
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        '
        'uc_menu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uc_menu"
        Me.Size = New System.Drawing.Size(1158, 35)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menu_title As System.Windows.Forms.TextBox
    Friend WithEvents menu_link As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents template_item_field_title As System.Windows.Forms.ComboBox
    Friend WithEvents para_field As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents data_table As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents url_target As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents data_tj As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents url_target1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents menu_link1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents para_value_field As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents is_link_function As System.Windows.Forms.CheckBox

End Class
