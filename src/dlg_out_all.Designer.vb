<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_out_all
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.chk_news = New System.Windows.Forms.CheckBox
        Me.chk_new_view = New System.Windows.Forms.CheckBox
        Me.chk_pics = New System.Windows.Forms.CheckBox
        Me.chk_inner_page = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_new_view = New System.Windows.Forms.TextBox
        Me.txt_pics = New System.Windows.Forms.TextBox
        Me.txt_news = New System.Windows.Forms.TextBox
        Me.txt_inner_page = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(242, 210)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'chk_news
        '
        Me.chk_news.AutoSize = True
        Me.chk_news.Location = New System.Drawing.Point(21, 66)
        Me.chk_news.Name = "chk_news"
        Me.chk_news.Size = New System.Drawing.Size(113, 19)
        Me.chk_news.TabIndex = 1
        Me.chk_news.Text = "News List Page"
        Me.ToolTip1.SetToolTip(Me.chk_news, "News List Page")
        Me.chk_news.UseVisualStyleBackColor = True
        '
        'chk_new_view
        '
        Me.chk_new_view.AutoSize = True
        Me.chk_new_view.Location = New System.Drawing.Point(21, 136)
        Me.chk_new_view.Name = "chk_new_view"
        Me.chk_new_view.Size = New System.Drawing.Size(139, 19)
        Me.chk_new_view.TabIndex = 2
        Me.chk_new_view.Text = "News Detailed Page"
        Me.ToolTip1.SetToolTip(Me.chk_new_view, "News Detailed Page")
        Me.chk_new_view.UseVisualStyleBackColor = True
        '
        'chk_pics
        '
        Me.chk_pics.AutoSize = True
        Me.chk_pics.Location = New System.Drawing.Point(21, 103)
        Me.chk_pics.Name = "chk_pics"
        Me.chk_pics.Size = New System.Drawing.Size(113, 19)
        Me.chk_pics.TabIndex = 3
        Me.chk_pics.Text = "ImageList Page"
        Me.ToolTip1.SetToolTip(Me.chk_pics, "ImageList Page")
        Me.chk_pics.UseVisualStyleBackColor = True
        '
        'chk_inner_page
        '
        Me.chk_inner_page.AutoSize = True
        Me.chk_inner_page.Location = New System.Drawing.Point(21, 30)
        Me.chk_inner_page.Name = "chk_inner_page"
        Me.chk_inner_page.Size = New System.Drawing.Size(86, 19)
        Me.chk_inner_page.TabIndex = 4
        Me.chk_inner_page.Text = "Inner Page"
        Me.ToolTip1.SetToolTip(Me.chk_inner_page, "Inner Page Like About us and Company Introduction. ")
        Me.chk_inner_page.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_new_view)
        Me.GroupBox1.Controls.Add(Me.txt_pics)
        Me.GroupBox1.Controls.Add(Me.txt_news)
        Me.GroupBox1.Controls.Add(Me.txt_inner_page)
        Me.GroupBox1.Controls.Add(Me.chk_inner_page)
        Me.GroupBox1.Controls.Add(Me.chk_new_view)
        Me.GroupBox1.Controls.Add(Me.chk_news)
        Me.GroupBox1.Controls.Add(Me.chk_pics)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 180)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'txt_new_view
        '
        Me.txt_new_view.Location = New System.Drawing.Point(162, 137)
        Me.txt_new_view.Name = "txt_new_view"
        Me.txt_new_view.Size = New System.Drawing.Size(192, 21)
        Me.txt_new_view.TabIndex = 8
        Me.txt_new_view.Text = "new_view"
        '
        'txt_pics
        '
        Me.txt_pics.Location = New System.Drawing.Point(162, 104)
        Me.txt_pics.Name = "txt_pics"
        Me.txt_pics.Size = New System.Drawing.Size(192, 21)
        Me.txt_pics.TabIndex = 7
        Me.txt_pics.Text = "pics"
        '
        'txt_news
        '
        Me.txt_news.Location = New System.Drawing.Point(162, 67)
        Me.txt_news.Name = "txt_news"
        Me.txt_news.Size = New System.Drawing.Size(192, 21)
        Me.txt_news.TabIndex = 6
        Me.txt_news.Text = "news"
        '
        'txt_inner_page
        '
        Me.txt_inner_page.Location = New System.Drawing.Point(162, 28)
        Me.txt_inner_page.Name = "txt_inner_page"
        Me.txt_inner_page.Size = New System.Drawing.Size(192, 21)
        Me.txt_inner_page.TabIndex = 5
        Me.txt_inner_page.Text = "inner_page"
        '
        'dlg_out_all
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(403, 250)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_out_all"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents chk_news As System.Windows.Forms.CheckBox
    Friend WithEvents chk_new_view As System.Windows.Forms.CheckBox
    Friend WithEvents chk_pics As System.Windows.Forms.CheckBox
    Friend WithEvents chk_inner_page As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_new_view As System.Windows.Forms.TextBox
    Friend WithEvents txt_pics As System.Windows.Forms.TextBox
    Friend WithEvents txt_news As System.Windows.Forms.TextBox
    Friend WithEvents txt_inner_page As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
