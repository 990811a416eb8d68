<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_flash_filesource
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.data_order_by = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.data_table = New System.Windows.Forms.TextBox
        Me.data_order_field = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.data_top_num = New System.Windows.Forms.NumericUpDown
        Me.Button15 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.data_tj = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.upload_path = New System.Windows.Forms.ComboBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.img_field = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.template_item_field_title = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.link_field = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.template_item_field_id = New System.Windows.Forms.ComboBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.data_link_target = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.data_link = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox4.SuspendLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(834, 385)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(907, 385)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.Location = New System.Drawing.Point(305, 335)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(111, 25)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "Invert Selection"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.Location = New System.Drawing.Point(218, 335)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 25)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Select None"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Location = New System.Drawing.Point(131, 335)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 25)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Select All"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Location = New System.Drawing.Point(54, 335)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(53, 25)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 335)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(44, 25)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Add"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Panel1.Size = New System.Drawing.Size(946, 328)
        Me.Panel1.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.data_order_by)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.data_table)
        Me.GroupBox4.Controls.Add(Me.data_order_field)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.data_top_num)
        Me.GroupBox4.Controls.Add(Me.Button15)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.data_tj)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(917, 80)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data Source"
        '
        'data_order_by
        '
        Me.data_order_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.data_order_by.FormattingEnabled = True
        Me.data_order_by.Items.AddRange(New Object() {"", "Reverse Order", "Normal Order"})
        Me.data_order_by.Location = New System.Drawing.Point(339, 48)
        Me.data_order_by.Name = "data_order_by"
        Me.data_order_by.Size = New System.Drawing.Size(105, 22)
        Me.data_order_by.TabIndex = 81
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(295, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 14)
        Me.Label29.TabIndex = 80
        Me.Label29.Text = "Sort by:"
        '
        'Button4
        '
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(237, 20)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(21, 22)
        Me.Button4.TabIndex = 82
        Me.Button4.Text = "Clear"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'data_table
        '
        Me.data_table.Location = New System.Drawing.Point(104, 21)
        Me.data_table.Name = "data_table"
        Me.data_table.Size = New System.Drawing.Size(110, 20)
        Me.data_table.TabIndex = 35
        '
        'data_order_field
        '
        Me.data_order_field.FormattingEnabled = True
        Me.data_order_field.Location = New System.Drawing.Point(104, 48)
        Me.data_order_field.Name = "data_order_field"
        Me.data_order_field.Size = New System.Drawing.Size(110, 22)
        Me.data_order_field.TabIndex = 79
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(29, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 14)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "Sorting Fields:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(69, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 14)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Table:"
        '
        'Button10
        '
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(215, 20)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 22)
        Me.Button10.TabIndex = 40
        Me.Button10.Text = "Select"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(689, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 22)
        Me.Button1.TabIndex = 72
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'data_top_num
        '
        Me.data_top_num.Location = New System.Drawing.Point(339, 21)
        Me.data_top_num.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.data_top_num.Name = "data_top_num"
        Me.data_top_num.Size = New System.Drawing.Size(53, 20)
        Me.data_top_num.TabIndex = 61
        '
        'Button15
        '
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(669, 20)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(21, 22)
        Me.Button15.TabIndex = 71
        Me.Button15.Text = "Select"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(272, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 14)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Call Number:"
        '
        'data_tj
        '
        Me.data_tj.Location = New System.Drawing.Point(537, 21)
        Me.data_tj.Name = "data_tj"
        Me.data_tj.Size = New System.Drawing.Size(130, 20)
        Me.data_tj.TabIndex = 70
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(426, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 14)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Associated Condition:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.upload_path)
        Me.GroupBox3.Controls.Add(Me.Label97)
        Me.GroupBox3.Controls.Add(Me.img_field)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Location = New System.Drawing.Point(302, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(618, 52)
        Me.GroupBox3.TabIndex = 116
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Image"
        '
        'upload_path
        '
        Me.upload_path.FormattingEnabled = True
        Me.upload_path.Items.AddRange(New Object() {"", "/uppic/", "/upload/"})
        Me.upload_path.Location = New System.Drawing.Point(115, 20)
        Me.upload_path.Name = "upload_path"
        Me.upload_path.Size = New System.Drawing.Size(116, 22)
        Me.upload_path.TabIndex = 91
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(26, 24)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(90, 14)
        Me.Label97.TabIndex = 90
        Me.Label97.Text = "Upload Directory:"
        '
        'img_field
        '
        Me.img_field.FormattingEnabled = True
        Me.img_field.Location = New System.Drawing.Point(329, 20)
        Me.img_field.Name = "img_field"
        Me.img_field.Size = New System.Drawing.Size(130, 22)
        Me.img_field.TabIndex = 66
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(260, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(69, 14)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "Image Fields:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.template_item_field_title)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(293, 52)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Title"
        '
        'template_item_field_title
        '
        Me.template_item_field_title.FormattingEnabled = True
        Me.template_item_field_title.Location = New System.Drawing.Point(104, 21)
        Me.template_item_field_title.Name = "template_item_field_title"
        Me.template_item_field_title.Size = New System.Drawing.Size(110, 22)
        Me.template_item_field_title.TabIndex = 101
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(28, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 14)
        Me.Label19.TabIndex = 100
        Me.Label19.Text = "Display Fields:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(917, 82)
        Me.GroupBox1.TabIndex = 114
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Link"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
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
        Me.Panel10.Location = New System.Drawing.Point(6, 20)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(884, 27)
        Me.Panel10.TabIndex = 110
        '
        'link_field
        '
        Me.link_field.FormattingEnabled = True
        Me.link_field.Location = New System.Drawing.Point(429, 2)
        Me.link_field.Name = "link_field"
        Me.link_field.Size = New System.Drawing.Size(118, 22)
        Me.link_field.TabIndex = 74
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(333, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 14)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "Parameters Name:"
        '
        'template_item_field_id
        '
        Me.template_item_field_id.FormattingEnabled = True
        Me.template_item_field_id.Location = New System.Drawing.Point(642, 2)
        Me.template_item_field_id.Name = "template_item_field_id"
        Me.template_item_field_id.Size = New System.Drawing.Size(110, 22)
        Me.template_item_field_id.TabIndex = 60
        '
        'Button11
        '
        Me.Button11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button11.Location = New System.Drawing.Point(308, 2)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(21, 22)
        Me.Button11.TabIndex = 63
        Me.Button11.Text = "Clear"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(553, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 14)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "Parameter Value:"
        '
        'Button12
        '
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(288, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(21, 22)
        Me.Button12.TabIndex = 62
        Me.Button12.Text = "Select"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'data_link_target
        '
        Me.data_link_target.FormattingEnabled = True
        Me.data_link_target.Items.AddRange(New Object() {"", "_self", "_parent", "_blank", "_top"})
        Me.data_link_target.Location = New System.Drawing.Point(805, 2)
        Me.data_link_target.Name = "data_link_target"
        Me.data_link_target.Size = New System.Drawing.Size(65, 22)
        Me.data_link_target.TabIndex = 44
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(759, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 14)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Target:"
        '
        'data_link
        '
        Me.data_link.Location = New System.Drawing.Point(98, 3)
        Me.data_link.Name = "data_link"
        Me.data_link.Size = New System.Drawing.Size(189, 20)
        Me.data_link.TabIndex = 41
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(72, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 14)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Url:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(104, 53)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(84, 22)
        Me.ComboBox1.TabIndex = 109
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(42, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Link Fields:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.pn" & _
            "g;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|" & _
            "BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        Me.OpenFileDialog1.Multiselect = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(962, 367)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Panel3.Location = New System.Drawing.Point(66, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(962, 249)
        Me.Panel3.TabIndex = 3
        '
        'dlg_flash_filesource
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(981, 425)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_flash_filesource"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Switching Sources"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents template_item_field_title As System.Windows.Forms.ComboBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents upload_path As System.Windows.Forms.ComboBox
    Public WithEvents Label97 As System.Windows.Forms.Label
    Public WithEvents img_field As System.Windows.Forms.ComboBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
