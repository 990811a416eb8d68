Imports DevComponents.DotNetBar.Rendering
Imports System.Windows.Forms
Public Class history_file_menu
    Public cut_full_file_name As String
    Public cut_file_name As String
    Private Const MaxRFiles As Integer = 10
    Public mLastFile As ToolStripMenuItem
    Public form As Form
    Public TreeView1 As TreeView
    Public Ctl_cut1 As ctl_cut
    Public lbl_tip As Label
    Public SaveFileDialog1 As SaveFileDialog
    Public SaveFileDialog2 As SaveFileDialog
    Public FolderBrowserDialog1 As FolderBrowserDialog
    Public TextBox1 As ScintillaNet.Scintilla
    Public rtb_css As ScintillaNet.Scintilla
    Public file_name As ToolStripTextBox
    Public file_ext As ToolStripComboBox
    ''' <summary>
    ''' mLastFile and cut_full_file_name must be set before this call, because ReadRecentFiles uses
    ''' both.
    ''' </summary>
    Public Sub init()
        ReadRecentFiles()
    End Sub


    Public Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim current_ToolStripMenuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        ' Tag holds the bare path; Replace only drops a "&1 " prefix if one is present.
        Dim filename As String = current_ToolStripMenuItem.Tag.ToString().Replace("&1 ", "")
        power.open_design1(filename, form, TreeView1, Ctl_cut1, lbl_tip, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, TextBox1, rtb_css, file_name, file_ext)
    End Sub
    Sub ReadRecentFiles()
        mLastFile.DropDownItems.Clear()
        ' cut_full_file_name must contain ".gl", or LastIndexOf returns -1 and Substring throws.
        ' For example, "C:\d\plan.gl" gives cut_file_name "C:\d\plan" and cut_path "C:\d".
        cut_file_name = cut_full_file_name.Substring(0, cut_full_file_name.LastIndexOf(".gl"))
        Dim cut_path As String
        cut_path = cut_file_name.Substring(0, cut_file_name.LastIndexOfAny("\/".ToCharArray()))


        ' GetFiles returns paths that begin with cut_path, so the prefix test below finds siblings
        ' such as "C:\d\plan_2.gl". The current file has no underscore after its name and is left
        ' out.
        Dim files() As String = System.IO.Directory.GetFiles(cut_path, "*.gl")
        Dim i As Integer

        For Each filename As String In files
            ' An error on one file skips only that entry.
            Try
                If filename.IndexOf(cut_file_name & "_") <> -1 Then
                    Dim newMenuItem As ToolStripMenuItem = New ToolStripMenuItem()
                    ' i counts only matched files, which gives the menu access keys &1, &2 and so
                    ' on.
                    newMenuItem.Text = "&" & (i + 1).ToString() & " " + filename
                    newMenuItem.Tag = filename
                    AddHandler newMenuItem.Click, AddressOf Me.ToolStripMenuItem_Click
                    mLastFile.DropDownItems.Add(newMenuItem)
                    i += 1
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
End Class
