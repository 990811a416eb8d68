' Wraps a TextEditorControl named content_code as an editing control whose Text property reads and
' writes that editor directly. Buttons open two HTML editing dialogs and a picture picker. The
' dialogs are seeded from the editor text, and their result is written back to it. A context menu
' sends cut, copy, paste and select-all to the editor it was opened on. Editor text changes are
' passed on to host code as Text_Changed. Each dialog is disposed after ShowDialog, whether or not
' the user pressed OK.
Imports ICSharpCode.TextEditor

Public Class uc_code_editor
    Public Overrides Property Text() As String
        Get
            Return content_code.Text
        End Get
        Set(ByVal value As String)
            content_code.Text = value
            ' Refresh repaints the editor so the new text shows at once.
            content_code.Refresh()
        End Set
    End Property

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        content_code.Text = ""
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Dim dlg As New dlg_text_edit
        dlg.htmlText = content_code.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim htmlText As String = dlg.htmlText
            ' Paragraph tags are flattened into line breaks, so "<p>a</p><p>b</p>" becomes
            ' "a<br>b<br>". Only the all-lowercase and all-uppercase spellings of the tags are
            ' matched.
            htmlText = htmlText.Replace("<p>", "")
            htmlText = htmlText.Replace("</p>", "<br>")
            htmlText = htmlText.Replace("<P>", "")
            htmlText = htmlText.Replace("</P>", "<br>")
            content_code.Text = htmlText
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here on
        ' both the OK and the cancel path.
        dlg.Dispose()

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim dlg As New dlg_text_eidt1
        dlg.htmlText = content_code.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim htmlText As String = dlg.htmlText
            ' Unlike the other HTML dialog, this result is stored without any tag replacement.
            content_code.Text = htmlText
        End If
        dlg.Dispose()

    End Sub

    Private Sub uc_code_editor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dlg As New dlg_pic_select
        dlg.flag = "1"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The img tag is appended at the end of the text, not at the caret. For example, a
            ' return_file of a.jpg appends <img src="a.jpg" >.
            content_code.Text += "<img src=""" + dlg.return_file + """ >"
        End If
        dlg.Dispose()
    End Sub

    Private Sub ToolStripMenuItem剪切_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem剪切.Click
        ' SourceControl is the control the context menu was opened on. The cast throws
        ' InvalidCastException if that control is not a TextEditorControl.
        Dim PST As TextEditorControl = CType(cm_richtext.SourceControl, TextEditorControl)
        PST.ActiveTextAreaControl.TextArea.ClipboardHandler.Cut(PST, e)
    End Sub

    Private Sub ToolStripMenuItem复制_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem复制.Click
        Dim PSC As TextEditorControl = CType(cm_richtext.SourceControl, TextEditorControl)
        PSC.ActiveTextAreaControl.TextArea.ClipboardHandler.Copy(PSC, e)
    End Sub

    Private Sub ToolStripMenuItem粘贴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem粘贴.Click
        Dim PSP As TextEditorControl = CType(cm_richtext.SourceControl, TextEditorControl)
        PSP.ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(PSP, e)
    End Sub

    Private Sub ToolStripMenuItem全选_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem全选.Click
        Dim PSA As TextEditorControl = CType(cm_richtext.SourceControl, TextEditorControl)
        PSA.ActiveTextAreaControl.TextArea.ClipboardHandler.SelectAll(PSA, e)
    End Sub

    Private Sub content_code_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles content_code.Load

    End Sub

    ''' <summary>
    ''' 添加事件内容更改事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Delegate Sub Text_ChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Text_Changed As Text_ChangedEventHandler
    Private Sub content_code_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles content_code.TextChanged
        ' The editor's own sender and args are passed on, so subscribers see content_code as the
        ' sender.
        RaiseEvent Text_Changed(sender, e)
    End Sub
End Class
