''' <summary>Tools › Options (systemSet), opened as the menu command opens it.</summary>
Public Class OptionsTests
    ''' <summary>Opens Options, lets work set its controls, then clicks the button named.</summary>
    Private Sub Options(ByVal work As Action(Of systemSet), ByVal button As String)
        WithDialogs(Sub() Command(MainWindow(), "Tools", "Options..."),
                    Sub(f)
                        ' Both Click and Exit Sub belong to the single-line If, so any dialog
                        ' other than Options is answered with OK and then left alone.
                        If Not TypeOf f Is systemSet Then Click(f, "OK") : Exit Sub
                        work(f)
                        Field(Of Button)(f, button).PerformClick()
                    End Sub)
    End Sub

    <Fact>
    Public Sub Options_confirmed_are_saved_and_shown_again()
        Command(MainWindow(), "File", "New")
        ' A fresh random title makes sure the check cannot pass on a value saved by an earlier
        ' run.
        Dim title As String = "Page " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Options(Sub(s)
                    s.title.Text = title
                    s.txt_bgcolor.color = "#123456"
                End Sub, "Button1")
        Assert.Equal(title, power.dt_system_set.Rows(0)("title"))
        Dim shown_title As String = "", shown_color As String = ""
        Options(Sub(s)
                    shown_title = s.title.Text
                    shown_color = s.txt_bgcolor.color
                    ' Button2 closes without keeping changes, so this edit must not reach the
                    ' saved row, as the last assertion checks.
                    s.title.Text = "not kept"
                End Sub, "Button2")
        Assert.Equal(title, shown_title)
        Assert.Equal("#123456", shown_color)
        Assert.Equal(title, power.dt_system_set.Rows(0)("title"))
    End Sub

    ''' <summary>The link and body CSS are rebuilt from their controls while the form is open.</summary>
    <Fact>
    Public Sub Link_and_body_css_follow_their_controls()
        Command(MainWindow(), "File", "New")
        Options(Sub(s)
                    s.css_link_create.Checked = True
                    ' Index 3 of the decoration list is the choice that the first assertion
                    ' expects to show up as underline in the hover rule.
                    s.text_decoration.SelectedIndex = 3
                    s.link_hover.color = "#a1b2c3"
                    s.css_body_create.Checked = True
                    s.font_family.Text = "Tahoma, Geneva"
                    s.background_image.Text = "images/bg.png"
                End Sub, "Button1")
        Assert.Contains("a:hover {" & NL & "	text-decoration: underline;" & NL & "	color: #a1b2c3;", cut.css_links)
        Assert.Contains("a:link {" & NL & "	color: " & cut.css_link_normal & ";" & NL & "	text-decoration: none;", cut.css_links)
        Assert.Contains("background-image: url(images/bg.png);", cut.css_body)
        ' The font family must appear exactly twice in the body CSS. The pattern accepts either
        ' line ending.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(cut.css_body, "font-family:Tahoma, Geneva;\r?\n").Count)
        ' Unchecking both boxes must empty both CSS strings, not leave the earlier rules behind.
        Options(Sub(s)
                    s.css_link_create.Checked = False
                    s.css_body_create.Checked = False
                End Sub, "Button1")
        Assert.Equal("", cut.css_links)
        Assert.Equal("", cut.css_body)
    End Sub
End Class
