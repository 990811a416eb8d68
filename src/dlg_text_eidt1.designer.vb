<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_text_eidt1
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
        Me.cm_richtext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem剪切 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem复制 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem粘贴 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem全选 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextEditorControl1 = New ICSharpCode.TextEditor.TextEditorControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.cm_richtext.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(598, 392)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.AutoSize = True
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.AutoSize = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'cm_richtext
        '
        Me.cm_richtext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem剪切, Me.ToolStripMenuItem复制, Me.ToolStripMenuItem粘贴, Me.ToolStripMenuItem全选})
        Me.cm_richtext.Name = "cm_richtext"
        Me.cm_richtext.Size = New System.Drawing.Size(129, 92)
        '
        'ToolStripMenuItem剪切
        '
        Me.ToolStripMenuItem剪切.Name = "ToolStripMenuItem剪切"
        Me.ToolStripMenuItem剪切.Size = New System.Drawing.Size(128, 22)
        Me.ToolStripMenuItem剪切.Text = "Cut"
        '
        'ToolStripMenuItem复制
        '
        Me.ToolStripMenuItem复制.Name = "ToolStripMenuItem复制"
        Me.ToolStripMenuItem复制.Size = New System.Drawing.Size(128, 22)
        Me.ToolStripMenuItem复制.Text = "Copy"
        '
        'ToolStripMenuItem粘贴
        '
        Me.ToolStripMenuItem粘贴.Name = "ToolStripMenuItem粘贴"
        Me.ToolStripMenuItem粘贴.Size = New System.Drawing.Size(128, 22)
        Me.ToolStripMenuItem粘贴.Text = "Paste"
        '
        'ToolStripMenuItem全选
        '
        Me.ToolStripMenuItem全选.Name = "ToolStripMenuItem全选"
        Me.ToolStripMenuItem全选.Size = New System.Drawing.Size(128, 22)
        Me.ToolStripMenuItem全选.Text = "Select All"
        '
        'TextEditorControl1
        '
        Me.TextEditorControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEditorControl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextEditorControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextEditorControl1.IsReadOnly = False
        Me.TextEditorControl1.Location = New System.Drawing.Point(13, 13)
        Me.TextEditorControl1.Name = "TextEditorControl1"
        Me.TextEditorControl1.ShowEOLMarkers = True
        Me.TextEditorControl1.ShowVRuler = False
        Me.TextEditorControl1.Size = New System.Drawing.Size(731, 373)
        Me.TextEditorControl1.TabIndex = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "cm_richtext"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 114)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem1.Text = "Cut"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem2.Text = "Copy"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem3.Text = "Paste"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem4.Text = "Select All"
        '
        'dlg_text_eidt1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(756, 431)
        Me.Controls.Add(Me.TextEditorControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "dlg_text_eidt1"
        Me.Text = "Text editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.cm_richtext.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cm_richtext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem剪切 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem复制 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem粘贴 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem全选 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEditorControl1 As ICSharpCode.TextEditor.TextEditorControl
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

End Class
