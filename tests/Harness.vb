Imports System.Reflection

''' <summary>
''' Runs the program's own start as the main window does it, and answers the modal dialogs and
''' message boxes that its commands open, as a user would.
''' </summary>
Public Module Harness
    Private main As frm_main

    ''' <summary>The main window, created and loaded once (blank design, start-up steps).</summary>
    Public Function MainWindow() As frm_main
        If main Is Nothing Then
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            main = New frm_main
            main.Show()
            Application.DoEvents()
        End If
        Return main
    End Function

    Public Function Field(Of T)(ByVal o As Object, ByVal name As String) As T
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p = o.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(o), T)
        Return CType(o.GetType().GetField(name, flags).GetValue(o), T)
    End Function

    ''' <summary>
    ''' Runs action; while it runs, every modal form that opens is given to answer, which clicks
    ''' or closes it. Buttons are found by their text. Returns the texts of the forms seen.
    ''' </summary>
    Public Function WithDialogs(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub(s, e)
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   ' The progress window of a generation closes itself when its work is done.
                                   If f.Modal AndAlso f.Visible AndAlso Not TypeOf f Is dlg_progress AndAlso Not seen.Contains(f.GetHashCode() & "") Then
                                       seen.Add(f.GetHashCode() & "")
                                       ' A message box draws its text: it is read from the form's own field.
                                       Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       seen.Add(f.Text & ": " & If(msg Is Nothing, "", msg.GetValue(f) & " ") & String.Join(" ", AllText(f)))
                                       answer(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    Public Function AllControls(ByVal c As Control) As List(Of Control)
        Dim r As New List(Of Control)
        For Each x As Control In c.Controls
            r.Add(x) : r.AddRange(AllControls(x))
        Next
        Return r
    End Function

    ''' <summary>Answers Mono's file dialog: the path goes into its file-name box, then Open or Save.</summary>
    Public Sub ChooseFile(ByVal f As Form, ByVal path As String)
        ' The file-name box is the plain combo box one can type in (a Save dialog fills it in).
        AllControls(f).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList).Text = path
        f.BeginInvoke(Sub() Click(f, "Open", "Save", "OK"))
    End Sub

    Public Function AllText(ByVal c As Control) As List(Of String)
        Dim r As New List(Of String)
        For Each x As Control In c.Controls
            If x.Text <> "" Then r.Add(x.Text)
            r.AddRange(AllText(x))
        Next
        Return r
    End Function

    ''' <summary>Clicks the first button whose text is one of texts, else closes the form.</summary>
    Public Sub Click(ByVal f As Form, ByVal ParamArray texts() As String)
        For Each b As Button In Buttons(f)
            If texts.Contains(b.Text.Replace("&", "")) Then b.PerformClick() : Exit Sub
        Next
        f.Close()
    End Sub

    Private Function Buttons(ByVal c As Control) As List(Of Button)
        Dim r As New List(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then r.Add(x)
            r.AddRange(Buttons(x))
        Next
        Return r
    End Function

    ''' <summary>A 300×200 design picture with two blocks (navy 120×60 at 20,20; maroon 200×50 at 20,120); returns its path.</summary>
    Public Function TwoBlocksPicture() As String
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "two_blocks.png")
        Using b As New Bitmap(300, 200), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.Navy, 20, 20, 120, 60)
            g.FillRectangle(Brushes.Maroon, 20, 120, 200, 50)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Return pic
    End Function
End Module

Public Module MenuHelper
    ''' <summary>Clicks the main window's menu command with this text (menu › item).</summary>
    Public Sub Command(ByVal w As frm_main, ByVal top As String, ByVal text As String)
        Dim ms As MenuStrip = Field(Of MenuStrip)(w, "MenuStrip1")
        Dim m As ToolStripMenuItem = ms.Items.Cast(Of ToolStripMenuItem)().First(Function(x) x.Text.Replace("&", "") = top)
        m.DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(x) x.Text.Replace("&", "") = text).PerformClick()
    End Sub
End Module
