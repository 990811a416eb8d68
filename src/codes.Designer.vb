<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class codes
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cataid = New System.Windows.Forms.ComboBox
        Me.txt_keywords = New System.Windows.Forms.TextBox
        Me.lbl_keywords_tip = New System.Windows.Forms.Label
        Me.bt_search = New System.Windows.Forms.Button
        Me.bt_print = New System.Windows.Forms.Button
        Me.bt_out_excel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.bt_close = New System.Windows.Forms.Button
        Me.bt_refresh = New System.Windows.Forms.Button
        Me.bt_del = New System.Windows.Forms.Button
        Me.bt_edit = New System.Windows.Forms.Button
        Me.bt_add = New System.Windows.Forms.Button
        Me.lbl_total = New System.Windows.Forms.Label
        Me.lbl_page_tip = New System.Windows.Forms.Label
        Me.cb_page = New System.Windows.Forms.ComboBox
        Me.lk_last = New System.Windows.Forms.LinkLabel
        Me.lk_next = New System.Windows.Forms.LinkLabel
        Me.lk_previous = New System.Windows.Forms.LinkLabel
        Me.lk_first = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dgc_xh = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgc_id = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgc_cata_subject = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgc_code = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgc_subject = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgc_sortid = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cataid)
        Me.Panel1.Controls.Add(Me.txt_keywords)
        Me.Panel1.Controls.Add(Me.lbl_keywords_tip)
        Me.Panel1.Controls.Add(Me.bt_search)
        Me.Panel1.Controls.Add(Me.bt_print)
        Me.Panel1.Controls.Add(Me.bt_out_excel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 47)
        Me.Panel1.TabIndex = 22
        '
        'cataid
        '
        Me.cataid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cataid.Location = New System.Drawing.Point(50, 13)
        Me.cataid.Name = "cataid"
        Me.cataid.Size = New System.Drawing.Size(96, 20)
        Me.cataid.TabIndex = 19
        '
        'txt_keywords
        '
        Me.txt_keywords.Location = New System.Drawing.Point(200, 12)
        Me.txt_keywords.Name = "txt_keywords"
        Me.txt_keywords.Size = New System.Drawing.Size(122, 21)
        Me.txt_keywords.TabIndex = 18
        '
        'lbl_keywords_tip
        '
        Me.lbl_keywords_tip.AutoSize = True
        Me.lbl_keywords_tip.Location = New System.Drawing.Point(150, 16)
        Me.lbl_keywords_tip.Name = "lbl_keywords_tip"
        Me.lbl_keywords_tip.Size = New System.Drawing.Size(53, 12)
        Me.lbl_keywords_tip.TabIndex = 17
        Me.lbl_keywords_tip.Text = "关键字:"
        '
        'bt_search
        '
        Me.bt_search.Location = New System.Drawing.Point(326, 11)
        Me.bt_search.Name = "bt_search"
        Me.bt_search.Size = New System.Drawing.Size(46, 22)
        Me.bt_search.TabIndex = 16
        Me.bt_search.Text = "搜索"
        Me.bt_search.UseVisualStyleBackColor = True
        '
        'bt_print
        '
        Me.bt_print.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_print.Location = New System.Drawing.Point(640, 11)
        Me.bt_print.Name = "bt_print"
        Me.bt_print.Size = New System.Drawing.Size(47, 22)
        Me.bt_print.TabIndex = 14
        Me.bt_print.Text = "打印"
        Me.bt_print.UseVisualStyleBackColor = True
        '
        'bt_out_excel
        '
        Me.bt_out_excel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_out_excel.Location = New System.Drawing.Point(589, 11)
        Me.bt_out_excel.Name = "bt_out_excel"
        Me.bt_out_excel.Size = New System.Drawing.Size(47, 22)
        Me.bt_out_excel.TabIndex = 13
        Me.bt_out_excel.Text = "导出"
        Me.bt_out_excel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "类型:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bt_close)
        Me.Panel2.Controls.Add(Me.bt_refresh)
        Me.Panel2.Controls.Add(Me.bt_del)
        Me.Panel2.Controls.Add(Me.bt_edit)
        Me.Panel2.Controls.Add(Me.bt_add)
        Me.Panel2.Controls.Add(Me.lbl_total)
        Me.Panel2.Controls.Add(Me.lbl_page_tip)
        Me.Panel2.Controls.Add(Me.cb_page)
        Me.Panel2.Controls.Add(Me.lk_last)
        Me.Panel2.Controls.Add(Me.lk_next)
        Me.Panel2.Controls.Add(Me.lk_previous)
        Me.Panel2.Controls.Add(Me.lk_first)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 369)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(699, 47)
        Me.Panel2.TabIndex = 23
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(225, 11)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(47, 23)
        Me.bt_close.TabIndex = 12
        Me.bt_close.Text = "关闭"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'bt_refresh
        '
        Me.bt_refresh.Location = New System.Drawing.Point(174, 11)
        Me.bt_refresh.Name = "bt_refresh"
        Me.bt_refresh.Size = New System.Drawing.Size(46, 23)
        Me.bt_refresh.TabIndex = 11
        Me.bt_refresh.Text = "刷新"
        Me.bt_refresh.UseVisualStyleBackColor = True
        '
        'bt_del
        '
        Me.bt_del.Location = New System.Drawing.Point(111, 11)
        Me.bt_del.Name = "bt_del"
        Me.bt_del.Size = New System.Drawing.Size(47, 23)
        Me.bt_del.TabIndex = 10
        Me.bt_del.Text = "删除"
        Me.bt_del.UseVisualStyleBackColor = True
        '
        'bt_edit
        '
        Me.bt_edit.Location = New System.Drawing.Point(60, 11)
        Me.bt_edit.Name = "bt_edit"
        Me.bt_edit.Size = New System.Drawing.Size(46, 23)
        Me.bt_edit.TabIndex = 9
        Me.bt_edit.Text = "修改"
        Me.bt_edit.UseVisualStyleBackColor = True
        '
        'bt_add
        '
        Me.bt_add.Location = New System.Drawing.Point(9, 11)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(47, 23)
        Me.bt_add.TabIndex = 8
        Me.bt_add.Text = "添加"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'lbl_total
        '
        Me.lbl_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_total.AutoSize = True
        Me.lbl_total.Location = New System.Drawing.Point(336, 18)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(35, 12)
        Me.lbl_total.TabIndex = 7
        Me.lbl_total.Text = "共/条"
        '
        'lbl_page_tip
        '
        Me.lbl_page_tip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_page_tip.AutoSize = True
        Me.lbl_page_tip.Location = New System.Drawing.Point(675, 18)
        Me.lbl_page_tip.Name = "lbl_page_tip"
        Me.lbl_page_tip.Size = New System.Drawing.Size(17, 12)
        Me.lbl_page_tip.TabIndex = 5
        Me.lbl_page_tip.Text = "页"
        '
        'cb_page
        '
        Me.cb_page.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_page.FormattingEnabled = True
        Me.cb_page.Location = New System.Drawing.Point(633, 15)
        Me.cb_page.Name = "cb_page"
        Me.cb_page.Size = New System.Drawing.Size(38, 20)
        Me.cb_page.TabIndex = 4
        '
        'lk_last
        '
        Me.lk_last.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lk_last.AutoSize = True
        Me.lk_last.Location = New System.Drawing.Point(573, 18)
        Me.lk_last.Name = "lk_last"
        Me.lk_last.Size = New System.Drawing.Size(29, 12)
        Me.lk_last.TabIndex = 3
        Me.lk_last.TabStop = True
        Me.lk_last.Text = "尾页"
        '
        'lk_next
        '
        Me.lk_next.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lk_next.AutoSize = True
        Me.lk_next.Location = New System.Drawing.Point(523, 18)
        Me.lk_next.Name = "lk_next"
        Me.lk_next.Size = New System.Drawing.Size(41, 12)
        Me.lk_next.TabIndex = 2
        Me.lk_next.TabStop = True
        Me.lk_next.Text = "下一页"
        '
        'lk_previous
        '
        Me.lk_previous.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lk_previous.AutoSize = True
        Me.lk_previous.Location = New System.Drawing.Point(474, 18)
        Me.lk_previous.Name = "lk_previous"
        Me.lk_previous.Size = New System.Drawing.Size(41, 12)
        Me.lk_previous.TabIndex = 1
        Me.lk_previous.TabStop = True
        Me.lk_previous.Text = "上一页"
        '
        'lk_first
        '
        Me.lk_first.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lk_first.AutoSize = True
        Me.lk_first.Location = New System.Drawing.Point(435, 18)
        Me.lk_first.Name = "lk_first"
        Me.lk_first.Size = New System.Drawing.Size(29, 12)
        Me.lk_first.TabIndex = 0
        Me.lk_first.TabStop = True
        Me.lk_first.Text = "首页"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(612, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "到"
        '
        'DataGrid1
        '
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.Maroon
        Me.DataGrid1.CaptionText = "代码表"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(0, 47)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(699, 322)
        Me.DataGrid1.TabIndex = 24
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dgc_xh, Me.dgc_id, Me.dgc_cata_subject, Me.dgc_code, Me.dgc_subject, Me.dgc_sortid})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "code"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'dgc_xh
        '
        Me.dgc_xh.Format = ""
        Me.dgc_xh.FormatInfo = Nothing
        Me.dgc_xh.HeaderText = "序号"
        Me.dgc_xh.MappingName = "xh"
        Me.dgc_xh.NullText = ""
        Me.dgc_xh.Width = 40
        '
        'dgc_id
        '
        Me.dgc_id.Format = ""
        Me.dgc_id.FormatInfo = Nothing
        Me.dgc_id.MappingName = "id"
        Me.dgc_id.ReadOnly = True
        Me.dgc_id.Width = 0
        '
        'dgc_cata_subject
        '
        Me.dgc_cata_subject.Format = ""
        Me.dgc_cata_subject.FormatInfo = Nothing
        Me.dgc_cata_subject.HeaderText = "类型"
        Me.dgc_cata_subject.MappingName = "cata_subject"
        Me.dgc_cata_subject.ReadOnly = True
        Me.dgc_cata_subject.Width = 200
        '
        'dgc_code
        '
        Me.dgc_code.Format = ""
        Me.dgc_code.FormatInfo = Nothing
        Me.dgc_code.HeaderText = "代码"
        Me.dgc_code.MappingName = "code"
        Me.dgc_code.ReadOnly = True
        Me.dgc_code.Width = 200
        '
        'dgc_subject
        '
        Me.dgc_subject.Format = ""
        Me.dgc_subject.FormatInfo = Nothing
        Me.dgc_subject.HeaderText = "说明"
        Me.dgc_subject.MappingName = "subject"
        Me.dgc_subject.ReadOnly = True
        Me.dgc_subject.Width = 200
        '
        'dgc_sortid
        '
        Me.dgc_sortid.Format = ""
        Me.dgc_sortid.FormatInfo = Nothing
        Me.dgc_sortid.HeaderText = "排序"
        Me.dgc_sortid.MappingName = "sortid"
        Me.dgc_sortid.ReadOnly = True
        Me.dgc_sortid.Width = 75
        '
        'codes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 416)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "codes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "代码设置"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_page_tip As System.Windows.Forms.Label
    Friend WithEvents cb_page As System.Windows.Forms.ComboBox
    Friend WithEvents lk_last As System.Windows.Forms.LinkLabel
    Friend WithEvents lk_next As System.Windows.Forms.LinkLabel
    Friend WithEvents lk_previous As System.Windows.Forms.LinkLabel
    Friend WithEvents lk_first As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents bt_print As System.Windows.Forms.Button
    Friend WithEvents bt_out_excel As System.Windows.Forms.Button
    Friend WithEvents bt_close As System.Windows.Forms.Button
    Friend WithEvents bt_refresh As System.Windows.Forms.Button
    Friend WithEvents bt_del As System.Windows.Forms.Button
    Friend WithEvents bt_edit As System.Windows.Forms.Button
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dgc_id As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgc_cata_subject As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgc_code As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgc_subject As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgc_sortid As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgc_xh As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents bt_search As System.Windows.Forms.Button
    Friend WithEvents txt_keywords As System.Windows.Forms.TextBox
    Friend WithEvents lbl_keywords_tip As System.Windows.Forms.Label
    Friend WithEvents cataid As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
