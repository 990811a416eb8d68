<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.file_name = New System.Windows.Forms.ToolStripTextBox
        Me.file_ext = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripUcSlider1 = New welvidor.ToolStripUcSlider
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage设计 = New System.Windows.Forms.TabPage
        Me.TabPage代码 = New System.Windows.Forms.TabPage
        Me.TabPage样式 = New System.Windows.Forms.TabPage
        Me.Uc_div_edit1 = New welvidor.uc_div_edit
        Me.TextBox1 = New ScintillaNet.Scintilla
        Me.rtb_css = New ScintillaNet.Scintilla
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.file_name.AutoSize = False
        Me.file_name.Name = "file_name"
        Me.file_name.Size = New System.Drawing.Size(120, 25)
        Me.file_name.ToolTipText = "Page name"
        Me.file_ext.Name = "file_ext"
        Me.file_ext.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.file_ext.Items.AddRange(New Object() {".html", ".htm", ".html(Include)", ".htm(Include)", ".asp", ".asp(Include)", ".php", ".php(Include)", ".jsp", ".jsp(Include)", ".aspx", ".ascx"})
        Me.file_ext.ToolTipText = "Page type"
        Me.ToolStripUcSlider1.Name = "ToolStripUcSlider1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.file_name, Me.file_ext, Me.ToolStripUcSlider1})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage设计)
        Me.TabControl1.Controls.Add(Me.TabPage代码)
        Me.TabControl1.Controls.Add(Me.TabPage样式)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage设计.Controls.Add(Me.Uc_div_edit1)
        Me.TabPage设计.Name = "TabPage设计"
        Me.TabPage设计.Text = "Design"
        Me.TabPage代码.Controls.Add(Me.TextBox1)
        Me.TabPage代码.Name = "TabPage代码"
        Me.TabPage代码.Text = "Page code"
        Me.TabPage样式.Controls.Add(Me.rtb_css)
        Me.TabPage样式.Name = "TabPage样式"
        Me.TabPage样式.Text = "CSS"
        Me.Uc_div_edit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_div_edit1.Name = "Uc_div_edit1"
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Name = "TextBox1"
        Me.rtb_css.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_css.Name = "rtb_css"
        '
        'frm_main
        '
        Me.ClientSize = New System.Drawing.Size(1100, 760)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents file_name As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents file_ext As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripUcSlider1 As welvidor.ToolStripUcSlider
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage设计 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage代码 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage样式 As System.Windows.Forms.TabPage
    Friend WithEvents Uc_div_edit1 As welvidor.uc_div_edit
    Friend WithEvents TextBox1 As ScintillaNet.Scintilla
    Friend WithEvents rtb_css As ScintillaNet.Scintilla
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
