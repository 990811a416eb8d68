''' <summary>
''' Keeps a block of CSS declarations in step with a set of form controls. On load, set_css parses
''' the text in RichTextBox1, moves each recognised property into its control and sends every other
''' declaration to the other box. After that, each control's change handler calls create_css, which
''' rebuilds the whole text from the controls in a fixed order. The OK and Cancel buttons only set
''' DialogResult and close the form.
''' </summary>
Public Class dlg_css

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub create_css()
        ' Each declaration goes on its own line with four leading spaces and a closing ";" then
        ' NL; set_css strips this layout back off the property names.
        Dim ret As String = ""

        '基本设置
        If font_color.color <> "" Then
            ret &= "    color:" & font_color.color & ";" & NL
        End If

        ' A size of 0 leaves font-size out; 14 gives "    font-size:14px;".
        If Convert.ToDouble(font_size.Value) <> "0" Then
            ret &= "    font-size:" & font_size.Value & "px;" & NL
        End If

        ' font-weight is always written, as normal when unchecked, so reading it back with set_css
        ' clears is_bold.
        If is_bold.Checked Then
            ret &= "    font-weight:bold;" & NL
        Else
            ret &= "    font-weight:normal;" & NL
        End If

        If italic.Checked Then
            ret &= "    font-style:italic;" & NL
        End If

        If underline.Checked Then
            ret &= "    text-decoration:underline;" & NL
        End If

        ' With both boxes checked, two text-decoration lines are written, underline first.
        If line_through.Checked Then
            ret &= "    text-decoration:line-through;" & NL
        End If

        If font_family.Text <> "" Then
            ret &= "    font-family:" & font_family.Text & ";" & NL
        End If

        If bg_color.color <> "" Then
            ret &= "    background-color:" & bg_color.color & ";" & NL
        End If

        If bg_pic.Text <> "" Then
            ' The space after the colon is harmless to set_css, which looks for "url(" anywhere in
            ' the value.
            ret &= "    background-image: url(" & bg_pic.Text & ");" & NL
        End If

        If bg_position.Text <> "" Then
            ret &= "    background-position:" & bg_position.Text & ";" & NL
        End If

        If bg_repeat.Text <> "" Then
            ret &= "    background-repeat:" & bg_repeat.Text & ";" & NL
        End If


        ' Free text from other is appended as it is, with no indentation, separator or line break
        ' added.
        If other.Text <> "" Then
            ret &= other.Text
        End If


        ' The whole text is replaced, so anything typed straight into RichTextBox1 is lost on the
        ' next control change.
        RichTextBox1.Text = ret
    End Sub

    Public Sub set_css()
        ' The text is split once before the loop. If setting a control raises its change event,
        ' create_css rewrites RichTextBox1 during the loop, but words still holds the original
        ' pieces.
        Dim words() As String = RichTextBox1.Text.Split(";")
        Dim i As Integer
        Dim size As Decimal

        For i = 0 To words.Length - 1
            If words(i) <> "" Then
                ' Splitting at the first ":" only keeps values that contain colons, such as URLs,
                ' in one piece: "    color:red" gives "color" and "red".
                Dim tt() As String = words(i).Split(New Char() {":"c}, 2)

                If tt.Length >= 2 Then
                    tt(0) = tt(0).Replace(NL, "")
                    tt(0) = tt(0).Replace(vbLf, "")
                    tt(0) = tt(0).Replace(vbCr, "")
                    tt(0) = tt(0).Trim

                    ' Only the name is cleaned of line breaks and spaces; values keep theirs. So
                    ' "font-weight: bold" still matches through Trim, but " underline" fails the
                    ' exact text-decoration tests and falls through to other.
                    If tt(0) = "color" Then
                        font_color.color = tt(1)
                        Continue For
                    End If

                    ' "14px" becomes 14. A size in another unit or outside the control's range
                    ' is kept with the custom text below.
                    If tt(0) = "font-size" AndAlso Decimal.TryParse(tt(1).Replace("px", ""), size) AndAlso size >= font_size.Minimum AndAlso size <= font_size.Maximum Then
                        font_size.Value = size
                        Continue For
                    End If

                    If tt(0) = "font-weight" Then
                        is_bold.Checked = (tt(1).Trim = "bold")
                        Continue For
                    End If

                    If tt(0) = "font-style" Then
                        italic.Checked = (tt(1).Trim = "italic")
                        Continue For
                    End If

                    If tt(0) = "text-decoration" And tt(1) = "underline" Then
                        underline.Checked = True
                        Continue For
                    End If

                    If tt(0) = "text-decoration" And tt(1) = "line-through" Then
                        line_through.Checked = True
                        Continue For
                    End If

                    If tt(0) = "font-family" Then
                        font_family.Text = tt(1)
                        Continue For
                    End If

                    If tt(0) = "background-color" Then
                        bg_color.color = tt(1)
                        Continue For
                    End If

                    If tt(0) = "background-image" Then
                        ' For " url(a.png)" the text after "url(" is "a.png)", and dropping its
                        ' last character gives "a.png".
                        If tt(1).IndexOf("url(") <> -1 Then
                            Dim t1 As String = tt(1).Substring(tt(1).IndexOf("url(") + 4)
                            bg_pic.Text = t1.Substring(0, t1.Length - 1)
                        Else
                            bg_pic.Text = tt(1)
                        End If

                        Continue For
                    End If

                    If tt(0) = "background-position" Then
                        bg_position.Text = tt(1)
                        Continue For
                    End If

                    If tt(0) = "background-repeat" Then
                        bg_repeat.Text = tt(1)
                        Continue For
                    End If

                    ' A declaration no test above matched is kept in other as "name:value;", with
                    ' its name already cleaned of line breaks.
                    other.Text &= tt(0) & ":" & tt(1) & ";"
                    Continue For

                End If

                ' The text after the last ";" is usually just a line break, which adds nothing.
                If tt.Length = 1 And tt(0) <> "" Then
                    tt(0) = tt(0).Replace(NL, "")
                    tt(0) = tt(0).Replace(vbLf, "")
                    tt(0) = tt(0).Replace(vbCr, "")
                    tt(0) = tt(0).Trim

                    ' A cleaned piece with no colon is appended with no ";" added.
                    If tt(0) <> "" Then other.Text &= tt(0)
                End If

            End If

        Next

    End Sub

    Private Sub dlg_css_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Parses whatever RichTextBox1 holds when the form loads; controls for properties absent
        ' from the text are left as they were.
        set_css()

    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        ' Only the text is cleared. The controls keep their values, and the next change to any of
        ' them rebuilds the full text.
        RichTextBox1.Text = ""

    End Sub

    ''' <summary>
    ''' Each handler below regenerates the text from every control, not just the one that changed.
    ''' </summary>
    Private Sub font_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_color.ColorChange
        create_css()
    End Sub

    Private Sub font_size_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_size.ValueChanged
        create_css()
    End Sub

    Private Sub is_bold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_bold.CheckedChanged
        create_css()
    End Sub

    Private Sub underline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles underline.CheckedChanged
        create_css()
    End Sub

    Private Sub italic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles italic.CheckedChanged
        create_css()
    End Sub

    Private Sub line_through_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles line_through.CheckedChanged
        create_css()
    End Sub

    Private Sub font_family_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_family.SelectedIndexChanged
        create_css()
    End Sub

    Private Sub bg_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bg_color.ColorChange
        create_css()
    End Sub

    Private Sub bg_pic_imgSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bg_pic.imgSelected
        create_css()
    End Sub

    Private Sub bg_position_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bg_position.SelectedIndexChanged
        create_css()
    End Sub

    Private Sub bg_repeat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bg_repeat.SelectedIndexChanged
        create_css()
    End Sub

    ''' <summary>
    ''' If the appends in set_css raise this event, each of them triggers a rebuild.
    ''' </summary>
    Private Sub other_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles other.TextChanged
        create_css()
    End Sub
End Class
