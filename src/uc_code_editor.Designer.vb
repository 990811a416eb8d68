<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_code_editor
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_code_editor))
        Me.content_code = New ICSharpCode.TextEditor.TextEditorControl
        Me.cm_richtext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem剪切 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem复制 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem粘贴 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem全选 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cm_richtext.SuspendLayout()
        Me.SuspendLayout()
        '
        'content_code
        '
        Me.content_code.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.content_code.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.content_code.ContextMenuStrip = Me.cm_richtext
        Me.content_code.IsReadOnly = False
        Me.content_code.Location = New System.Drawing.Point(0, 0)
        Me.content_code.Margin = New System.Windows.Forms.Padding(0)
        Me.content_code.Name = "content_code"
        Me.content_code.ShowVRuler = False
        Me.content_code.Size = New System.Drawing.Size(412, 103)
        Me.content_code.TabIndex = 98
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
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(414, 27)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 99
        Me.ToolTip1.SetToolTip(Me.Button1, "Insert site folder picture")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button34.AutoSize = True
        Me.Button34.BackColor = System.Drawing.Color.White
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Image = My.Resources.Resources._201307060242547_easyicon_net_16
        Me.Button34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button34.Location = New System.Drawing.Point(414, 1)
        Me.Button34.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(24, 24)
        Me.Button34.TabIndex = 95
        Me.ToolTip1.SetToolTip(Me.Button34, "HTML code editor")
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = My.Resources.Resources._20130302073924179_easyicon_cn_16
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(439, 27)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 24)
        Me.Button5.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.Button5, "Clear")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button29.AutoSize = True
        Me.Button29.BackColor = System.Drawing.Color.White
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Image)
        Me.Button29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button29.Location = New System.Drawing.Point(439, 1)
        Me.Button29.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(24, 24)
        Me.Button29.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.Button29, "Text code editor")
        Me.Button29.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'uc_code_editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.content_code)
        Me.Controls.Add(Me.Button29)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "uc_code_editor"
        Me.Size = New System.Drawing.Size(466, 104)
        Me.cm_richtext.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Button34 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents content_code As ICSharpCode.TextEditor.TextEditorControl
    Public WithEvents Button29 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cm_richtext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem剪切 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem复制 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem粘贴 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem全选 As System.Windows.Forms.ToolStripMenuItem

End Class
