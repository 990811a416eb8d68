<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_data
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.template_item_field_title = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.data_order_by = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.data_order_field = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.data_tj = New System.Windows.Forms.TextBox()
        Me.data_top_num = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.data_table = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.link_field = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.template_item_field_id = New System.Windows.Forms.ComboBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.data_link_target = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.data_link = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.upload_path = New System.Windows.Forms.ComboBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.img_field = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.template_item_field_title)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Location = New System.Drawing.Point(2, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(153, 24)
        Me.Panel2.TabIndex = 107
        '
        'template_item_field_title
        '
        Me.template_item_field_title.FormattingEnabled = True
        Me.template_item_field_title.Location = New System.Drawing.Point(68, 2)
        Me.template_item_field_title.Name = "template_item_field_title"
        Me.template_item_field_title.Size = New System.Drawing.Size(80, 20)
        Me.template_item_field_title.TabIndex = 101
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(6, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 12)
        Me.Label19.TabIndex = 100
        Me.Label19.Text = "显示字段:"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Button4)
        Me.Panel9.Controls.Add(Me.data_order_by)
        Me.Panel9.Controls.Add(Me.Label29)
        Me.Panel9.Controls.Add(Me.data_order_field)
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Controls.Add(Me.Button1)
        Me.Panel9.Controls.Add(Me.Button15)
        Me.Panel9.Controls.Add(Me.data_tj)
        Me.Panel9.Controls.Add(Me.data_top_num)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.data_table)
        Me.Panel9.Controls.Add(Me.Button10)
        Me.Panel9.Controls.Add(Me.Label24)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Location = New System.Drawing.Point(2, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(836, 26)
        Me.Panel9.TabIndex = 105
        '
        'Button4
        '
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(197, 1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(21, 23)
        Me.Button4.TabIndex = 82
        Me.Button4.Text = "Clear"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'data_order_by
        '
        Me.data_order_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.data_order_by.FormattingEnabled = True
        Me.data_order_by.Items.AddRange(New Object() {"", "Reverse Order", "Normal Order"})
        Me.data_order_by.Location = New System.Drawing.Point(754, 2)
        Me.data_order_by.Name = "data_order_by"
        Me.data_order_by.Size = New System.Drawing.Size(53, 20)
        Me.data_order_by.TabIndex = 81
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(719, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 12)
        Me.Label29.TabIndex = 80
        Me.Label29.Text = "排序:"
        '
        'data_order_field
        '
        Me.data_order_field.FormattingEnabled = True
        Me.data_order_field.Location = New System.Drawing.Point(642, 2)
        Me.data_order_field.Name = "data_order_field"
        Me.data_order_field.Size = New System.Drawing.Size(65, 20)
        Me.data_order_field.TabIndex = 79
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(580, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "排序字段:"
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(549, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 23)
        Me.Button1.TabIndex = 72
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(529, 1)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(21, 23)
        Me.Button15.TabIndex = 71
        Me.Button15.Text = "Select"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'data_tj
        '
        Me.data_tj.Location = New System.Drawing.Point(397, 2)
        Me.data_tj.Name = "data_tj"
        Me.data_tj.Size = New System.Drawing.Size(130, 21)
        Me.data_tj.TabIndex = 70
        '
        'data_top_num
        '
        Me.data_top_num.Location = New System.Drawing.Point(281, 2)
        Me.data_top_num.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.data_top_num.Name = "data_top_num"
        Me.data_top_num.Size = New System.Drawing.Size(45, 21)
        Me.data_top_num.TabIndex = 61
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(336, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 12)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "关联条件:"
        '
        'data_table
        '
        Me.data_table.Location = New System.Drawing.Point(69, 2)
        Me.data_table.Name = "data_table"
        Me.data_table.Size = New System.Drawing.Size(105, 21)
        Me.data_table.TabIndex = 35
        '
        'Button10
        '
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(175, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 23)
        Me.Button10.TabIndex = 40
        Me.Button10.Text = "Select"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(220, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "调用条数:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(8, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 12)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "数据来源:"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.link_field)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.template_item_field_id)
        Me.Panel10.Controls.Add(Me.Button11)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Controls.Add(Me.Button12)
        Me.Panel10.Controls.Add(Me.data_link_target)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.data_link)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Location = New System.Drawing.Point(2, 60)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(652, 27)
        Me.Panel10.TabIndex = 104
        '
        'link_field
        '
        Me.link_field.FormattingEnabled = True
        Me.link_field.Location = New System.Drawing.Point(281, 2)
        Me.link_field.Name = "link_field"
        Me.link_field.Size = New System.Drawing.Size(90, 20)
        Me.link_field.TabIndex = 74
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(195, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 12)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "链接来源字段:"
        '
        'template_item_field_id
        '
        Me.template_item_field_id.FormattingEnabled = True
        Me.template_item_field_id.Location = New System.Drawing.Point(436, 2)
        Me.template_item_field_id.Name = "template_item_field_id"
        Me.template_item_field_id.Size = New System.Drawing.Size(76, 20)
        Me.template_item_field_id.TabIndex = 60
        '
        'Button11
        '
        Me.Button11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button11.Location = New System.Drawing.Point(172, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(21, 23)
        Me.Button11.TabIndex = 63
        Me.Button11.Text = "Clear"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(374, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 12)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "关联字段:"
        '
        'Button12
        '
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(152, 1)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(21, 23)
        Me.Button12.TabIndex = 62
        Me.Button12.Text = "Select"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'data_link_target
        '
        Me.data_link_target.FormattingEnabled = True
        Me.data_link_target.Items.AddRange(New Object() {"", "_self", "_parent", "_blank", "_top"})
        Me.data_link_target.Location = New System.Drawing.Point(578, 2)
        Me.data_link_target.Name = "data_link_target"
        Me.data_link_target.Size = New System.Drawing.Size(65, 20)
        Me.data_link_target.TabIndex = 44
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(516, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 12)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "链接目标:"
        '
        'data_link
        '
        Me.data_link.Location = New System.Drawing.Point(64, 2)
        Me.data_link.Name = "data_link"
        Me.data_link.Size = New System.Drawing.Size(86, 21)
        Me.data_link.TabIndex = 41
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(2, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 12)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "链接网址:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.Controls.Add(Me.upload_path)
        Me.Panel8.Controls.Add(Me.Label97)
        Me.Panel8.Controls.Add(Me.img_field)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Location = New System.Drawing.Point(157, 32)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(279, 24)
        Me.Panel8.TabIndex = 106
        '
        'upload_path
        '
        Me.upload_path.FormattingEnabled = True
        Me.upload_path.Items.AddRange(New Object() {"", "/uppic/", "/upload/"})
        Me.upload_path.Location = New System.Drawing.Point(64, 2)
        Me.upload_path.Name = "upload_path"
        Me.upload_path.Size = New System.Drawing.Size(80, 20)
        Me.upload_path.TabIndex = 91
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(2, 6)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(65, 12)
        Me.Label97.TabIndex = 90
        Me.Label97.Text = "上传目录:"
        '
        'img_field
        '
        Me.img_field.FormattingEnabled = True
        Me.img_field.Location = New System.Drawing.Point(209, 2)
        Me.img_field.Name = "img_field"
        Me.img_field.Size = New System.Drawing.Size(65, 20)
        Me.img_field.TabIndex = 66
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(147, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 12)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "图片字段:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(719, 64)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox1.TabIndex = 76
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(658, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "链接字段:"
        '
        'uc_data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel8)
        Me.Name = "uc_data"
        Me.Size = New System.Drawing.Size(1089, 91)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents template_item_field_title As System.Windows.Forms.ComboBox
    Public WithEvents Label19 As System.Windows.Forms.Label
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
    Public WithEvents Panel10 As System.Windows.Forms.Panel
    Public WithEvents link_field As System.Windows.Forms.ComboBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents template_item_field_id As System.Windows.Forms.ComboBox
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents data_link_target As System.Windows.Forms.ComboBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents data_link As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Panel8 As System.Windows.Forms.Panel
    Public WithEvents upload_path As System.Windows.Forms.ComboBox
    Public WithEvents Label97 As System.Windows.Forms.Label
    Public WithEvents img_field As System.Windows.Forms.ComboBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label

End Class
