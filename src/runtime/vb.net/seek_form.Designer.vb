<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class seek_{tablename}
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_ok As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.btn_ok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.btn_ok.Text = "OK"
        Me.btn_ok.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Controls.Add(Me.btn_ok)
        Me.Text = "Search {tablename}"
        Me.ResumeLayout(False)
    End Sub
End Class
