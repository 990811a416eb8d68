<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_set_subject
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.data_table = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.template_item_field_title = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.data_tj = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.data_order_field = New System.Windows.Forms.ComboBox
        Me.data_order_by = New System.Windows.Forms.ComboBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Table:"
        Me.data_table.Location = New System.Drawing.Point(100, 14)
        Me.data_table.Name = "data_table"
        Me.data_table.Size = New System.Drawing.Size(180, 21)
        Me.data_table.TabIndex = 0
        Me.Button1.Location = New System.Drawing.Point(286, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Title field:"
        Me.template_item_field_title.Location = New System.Drawing.Point(100, 44)
        Me.template_item_field_title.Name = "template_item_field_title"
        Me.template_item_field_title.Size = New System.Drawing.Size(180, 22)
        Me.template_item_field_title.TabIndex = 2
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Condition:"
        Me.data_tj.Location = New System.Drawing.Point(100, 74)
        Me.data_tj.Name = "data_tj"
        Me.data_tj.Size = New System.Drawing.Size(216, 21)
        Me.data_tj.TabIndex = 3
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Order by:"
        Me.data_order_field.Items.AddRange(New Object() {"-Select-"})
        Me.data_order_field.Location = New System.Drawing.Point(100, 104)
        Me.data_order_field.Name = "data_order_field"
        Me.data_order_field.Size = New System.Drawing.Size(120, 22)
        Me.data_order_field.TabIndex = 4
        Me.data_order_field.Text = ""
        Me.data_order_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.data_order_by.Items.AddRange(New Object() {"Ascending", "Descending"})
        Me.data_order_by.SelectedIndex = 0
        Me.data_order_by.Location = New System.Drawing.Point(226, 104)
        Me.data_order_by.Name = "data_order_by"
        Me.data_order_by.Size = New System.Drawing.Size(90, 22)
        Me.data_order_by.TabIndex = 5
        Me.OK_Button.Location = New System.Drawing.Point(170, 140)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "Confirm"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(249, 140)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlg_set_subject
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(330, 175)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.data_table, Me.Button1, Me.Label2, Me.template_item_field_title, Me.Label3, Me.data_tj, Me.Label4, Me.data_order_field, Me.data_order_by, Me.OK_Button, Me.Cancel_Button})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_set_subject"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data list"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents data_table As System.Windows.Forms.TextBox
    Public WithEvents template_item_field_title As System.Windows.Forms.ComboBox
    Public WithEvents data_tj As System.Windows.Forms.TextBox
    Public WithEvents data_order_field As System.Windows.Forms.ComboBox
    Public WithEvents data_order_by As System.Windows.Forms.ComboBox
End Class
