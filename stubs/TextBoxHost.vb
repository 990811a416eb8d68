' Stand-in helper, not an outside library itself: the common body of the two code-editor stand-ins
' (ScintillaNet.Scintilla and ICSharpCode.TextEditor.TextEditorControl, whose assemblies are not in
' the project). A user control holding one multi-line text box; Text and the typing events are the box's.
Namespace StandIns
    Public Class TextBoxHost
        Inherits UserControl
        Protected ReadOnly Box As New TextBox With {.Multiline = True, .AcceptsReturn = True, .AcceptsTab = True,
            .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0!)}

        Public Sub New()
            Controls.Add(Box)
            AddHandler Box.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Box.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Box.KeyPress, Sub(s, e) OnKeyPress(e)
        End Sub

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            Box.ContextMenuStrip = ContextMenuStrip
            MyBase.OnContextMenuStripChanged(e)
        End Sub
    End Class
End Namespace
