''' <summary>The main window's jobs, through the window as the program creates it.</summary>
Public Class MainWindowTests
    <Fact>
    Public Sub Generate_writes_both_slices_into_the_page_code()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "home"
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        Assert.Contains("id=""home_" & power.dt.Rows(0)("name").ToString & """", code)
        Assert.Contains("id=""home_" & power.dt.Rows(1)("name").ToString & """", code)
    End Sub
End Class
