''' <summary>
''' Plain text editor for HTML content: htmlText is shown as text (paragraphs and line breaks become
''' lines, other tags are dropped, entities decoded) and on OK comes back as one &lt;p&gt; paragraph
''' per line. Server code such as &lt;%…%&gt; or &lt;?…?&gt; passes through unchanged.
''' </summary>
Public Class dlg_text_edit
    Public htmlText As String = ""

    Private Sub dlg_text_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A line break right after a tag is only source layout; other line breaks stay lines.
        Dim s As String = System.Text.RegularExpressions.Regex.Replace(htmlText, ">[ \t]*\r?\n\s*", ">")
        s = System.Text.RegularExpressions.Regex.Replace(s, "<br\s*/?>|</p>", vbLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        s = System.Text.RegularExpressions.Regex.Replace(s, "</?[a-zA-Z][^>]*>", "")
        RichTextBox1.Text = System.Net.WebUtility.HtmlDecode(s).Replace(vbCr, "").TrimEnd(vbLf)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim sb As New System.Text.StringBuilder
        Dim t As String = RichTextBox1.Text.TrimEnd(vbCr, vbLf)
        For Each line As String In If(t = "", New String() {}, t.Split(vbLf))
            ' Odd parts of the split are server tags, kept as they are; the rest is escaped text.
            Dim parts() As String = System.Text.RegularExpressions.Regex.Split(line.TrimEnd(vbCr), "(<%.*?%>|<\?.*?\?>)")
            sb.Append("<p>")
            For i As Integer = 0 To parts.Length - 1
                sb.Append(If(i Mod 2 = 1, parts(i), parts(i).Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")))
            Next
            sb.Append("</p>")
        Next
        htmlText = sb.ToString()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
