<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_linkcss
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
        Me.Button59 = New System.Windows.Forms.Button
        Me.Button58 = New System.Windows.Forms.Button
        Me.Button57 = New System.Windows.Forms.Button
        Me.Button56 = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.link_normal_other_css = New System.Windows.Forms.RichTextBox
        Me.link_visited_other_css = New System.Windows.Forms.RichTextBox
        Me.link_active_other_css = New System.Windows.Forms.RichTextBox
        Me.link_hover_other_css = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(636, 179)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(40, 21)
        Me.Button59.TabIndex = 100
        Me.Button59.Text = "Set"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(636, 16)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(40, 21)
        Me.Button58.TabIndex = 99
        Me.Button58.Text = "Set"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(294, 179)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(41, 21)
        Me.Button57.TabIndex = 98
        Me.Button57.Text = "Set"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(294, 16)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(41, 21)
        Me.Button56.TabIndex = 97
        Me.Button56.Text = "Set"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(357, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 15)
        Me.Label61.TabIndex = 92
        Me.Label61.Text = "Visited  Style:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(357, 183)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(70, 15)
        Me.Label59.TabIndex = 94
        Me.Label59.Text = "Active Style:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(14, 183)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(71, 15)
        Me.Label60.TabIndex = 93
        Me.Label60.Text = "Hover Style:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(16, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(65, 15)
        Me.Label62.TabIndex = 91
        Me.Label62.Text = "Link  Style:"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(370, 330)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(69, 23)
        Me.Button19.TabIndex = 106
        Me.Button19.Text = "Cancel"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(254, 330)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(69, 23)
        Me.Button18.TabIndex = 105
        Me.Button18.Text = "Confirm"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'link_normal_other_css
        '
        Me.link_normal_other_css.ForeColor = System.Drawing.Color.Green
        Me.link_normal_other_css.Location = New System.Drawing.Point(18, 43)
        Me.link_normal_other_css.Name = "link_normal_other_css"
        Me.link_normal_other_css.Size = New System.Drawing.Size(319, 115)
        Me.link_normal_other_css.TabIndex = 107
        Me.link_normal_other_css.Text = ""
        '
        'link_visited_other_css
        '
        Me.link_visited_other_css.ForeColor = System.Drawing.Color.Green
        Me.link_visited_other_css.Location = New System.Drawing.Point(359, 43)
        Me.link_visited_other_css.Name = "link_visited_other_css"
        Me.link_visited_other_css.Size = New System.Drawing.Size(319, 115)
        Me.link_visited_other_css.TabIndex = 108
        Me.link_visited_other_css.Text = ""
        '
        'link_active_other_css
        '
        Me.link_active_other_css.ForeColor = System.Drawing.Color.Green
        Me.link_active_other_css.Location = New System.Drawing.Point(357, 206)
        Me.link_active_other_css.Name = "link_active_other_css"
        Me.link_active_other_css.Size = New System.Drawing.Size(319, 115)
        Me.link_active_other_css.TabIndex = 110
        Me.link_active_other_css.Text = ""
        '
        'link_hover_other_css
        '
        Me.link_hover_other_css.ForeColor = System.Drawing.Color.Green
        Me.link_hover_other_css.Location = New System.Drawing.Point(16, 206)
        Me.link_hover_other_css.Name = "link_hover_other_css"
        Me.link_hover_other_css.Size = New System.Drawing.Size(319, 115)
        Me.link_hover_other_css.TabIndex = 109
        Me.link_hover_other_css.Text = ""
        '
        'dlg_linkcss
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(693, 369)
        Me.Controls.Add(Me.link_active_other_css)
        Me.Controls.Add(Me.link_hover_other_css)
        Me.Controls.Add(Me.link_visited_other_css)
        Me.Controls.Add(Me.link_normal_other_css)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button59)
        Me.Controls.Add(Me.Button58)
        Me.Controls.Add(Me.Button57)
        Me.Controls.Add(Me.Button56)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label62)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_linkcss"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "More hyperlink style"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Public WithEvents link_normal_other_css As System.Windows.Forms.RichTextBox
    Public WithEvents link_visited_other_css As System.Windows.Forms.RichTextBox
    Public WithEvents link_active_other_css As System.Windows.Forms.RichTextBox
    Public WithEvents link_hover_other_css As System.Windows.Forms.RichTextBox
End Class
