Public Class dlg_text_eidt1
    ''' <summary>
    ''' Holds the text being edited. The caller sets it before showing the dialog, Load copies it
    ''' into the editor, and OK copies the edited text back. After Cancel it still holds whatever
    ''' the caller set.
    ''' </summary>
    Public htmlText As String = ""
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The text is copied back before DialogResult is set. Setting DialogResult closes a modal
        ' dialog, and the caller reads htmlText after that.
        Me.htmlText = Me.TextEditorControl1.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Cancel leaves htmlText untouched, so the caller keeps its original text.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub dlg_text_eidt1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextEditorControl1.Text = Me.htmlText
        ' Each highlighting assignment replaces the one before it. HTML is therefore the strategy
        ' in effect unless the extension check below picks a different one.
        Me.TextEditorControl1.Document.HighlightingStrategy = ICSharpCode.TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("XML")
        Me.TextEditorControl1.Document.HighlightingStrategy = ICSharpCode.TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("JavaScript")
        Me.TextEditorControl1.Document.HighlightingStrategy = ICSharpCode.TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("HTML")
        With power.dt_system_set
            ' Reads file_ext from the first row of power.dt_system_set, so that table must have at
            ' least one row when the dialog loads. .html, .htm, .asp, .jsp and their Include forms
            ' change nothing, and neither does any value not listed. All of these keep HTML
            ' highlighting.
            Select Case .Rows(0)("file_ext")
                Case ".html", ".htm"

                Case ".asp", ".asp(Include)"
                    'asp
                Case ".php", ".php(Include)"
                    ' PHP pages and PHP includes switch to PHP highlighting.
                    Me.TextEditorControl1.Document.HighlightingStrategy = ICSharpCode.TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("PHP")
                Case ".aspx", ".ascx"
                    ' .aspx and .ascx switch to C# highlighting.
                    Me.TextEditorControl1.Document.HighlightingStrategy = ICSharpCode.TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("C#")
                Case ".jsp", ".jsp(Include)"
            End Select
        End With

    End Sub


    Private Sub ToolStripMenuItem剪切_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem剪切.Click
        ' SourceControl is the control the context menu was opened on. The cast assumes that
        ' control is a TextEditorControl, and the cut acts on its active text area.
        CType(Me.cm_richtext.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Cut(Me.cm_richtext.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem复制_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem复制.Click
        CType(Me.cm_richtext.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Copy(Me.cm_richtext.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem粘贴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem粘贴.Click
        CType(Me.cm_richtext.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(Me.cm_richtext.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem全选_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem全选.Click
        CType(Me.cm_richtext.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.SelectAll(Me.cm_richtext.SourceControl, e)
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' ContextMenuStrip1 repeats the cut, copy, paste and select-all actions of cm_richtext. Each
    ''' of these handlers acts on whichever TextEditorControl opened that menu.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        CType(Me.ContextMenuStrip1.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Cut(Me.ContextMenuStrip1.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        CType(Me.ContextMenuStrip1.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Copy(Me.ContextMenuStrip1.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        CType(Me.ContextMenuStrip1.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(Me.ContextMenuStrip1.SourceControl, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Select all goes through the same clipboard handler as the other three actions, on the
        ' active text area of the control that opened the menu.
        CType(Me.ContextMenuStrip1.SourceControl, ICSharpCode.TextEditor.TextEditorControl).ActiveTextAreaControl.TextArea.ClipboardHandler.SelectAll(Me.ContextMenuStrip1.SourceControl, e)
    End Sub
End Class
