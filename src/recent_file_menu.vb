' Keeps a most-recent-first list of up to ten file paths in the per-user VB application settings
' and mirrors it as numbered items under the mLastFile menu. Paths sit in a ring of slots File0 to
' File9, with FirstFile naming the slot of the newest entry. add either pushes a new path in front
' of that slot or moves a listed one to the front, and each change rebuilds the menu through
' ReadRecentFiles. Clicking an item hands its path and the host controls in the public fields to
' power.open_design1, so mLastFile and those fields must be assigned before init runs.
Imports System.IO
Public Class recent_file_menu
    '最近打开文件列表
    Private A_Name As String
    Private S_Name As String
    ''' <summary>
    ''' Size of the settings ring and the most menu items shown.
    ''' </summary>
    Const MaxRFiles As Integer = 10

    Public mLastFile As ToolStripMenuItem
    Public form As System.Windows.Forms.Form
    Public TreeView1 As System.Windows.Forms.TreeView
    Public Ctl_cut1 As ctl_cut
    Public lbl_tip As System.Windows.Forms.Label
    Public SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Public FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public TextBox1 As ScintillaNet.Scintilla
    Public rtb_css As ScintillaNet.Scintilla
    Public file_name As System.Windows.Forms.ToolStripTextBox
    Public file_ext As System.Windows.Forms.ToolStripComboBox
    Public Sub init()
        A_Name = "welvidor_eng"
        S_Name = "RFile_eng"
        ReadRecentFiles() '从寄存器中读入最近打开文件列表
    End Sub
    'sender表示触发事件的对象
    '不同的形式点击代码如下    
    Public Sub ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ToolStripMenuItem1 As ToolStripMenuItem
        ToolStripMenuItem1 = CType(sender, ToolStripMenuItem)
        Dim Str_FileName1 As String
        Str_FileName1 = ToolStripMenuItem1.Tag.ToString.Replace("&1 ", "")
        ' Tag holds the path without the numbered "&N " prefix that Text carries.
        power.open_design1(Str_FileName1, form, TreeView1, Ctl_cut1, lbl_tip, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, TextBox1, rtb_css, file_name, file_ext)
    End Sub
    Public Sub add(ByVal fn As String)
        Dim Index_ As Integer
        Index_ = InRecentFiles(fn)
        ' InRecentFiles gives the 0 to 9 menu position of a listed path and 11 when it is absent.
        If Index_ > MaxRFiles Then
            WriteRecentFiles(fn)
        Else
            UpdateRecentFiles(Index_)
        End If
    End Sub

    Public Sub WriteRecentFiles(ByVal FileName As String)
        Dim i As Integer
        If Len(Trim$(FileName)) = 0 Then Exit Sub
        i = Val(GetSetting(A_Name, S_Name, "FirstFile", "0"))
        ' Steps FirstFile back one slot, wrapping 0 to 9, so the new path becomes newest; once all
        ' ten slots are full this overwrites the oldest entry.
        i = IIf(i - 1 >= 0, i - 1, 9)
        SaveSetting(A_Name, S_Name, "FirstFile", CStr(i) & "")
        SaveSetting(A_Name, S_Name, "File" & CStr(i), FileName)
        ReadRecentFiles()
    End Sub

    Public Sub ReadRecentFiles()
        Dim i As Integer
        Dim j As Integer
        Dim fFile As String
        mLastFile.DropDownItems.Clear()
        j = Val(GetSetting(A_Name, S_Name, "FirstFile", "0"))
        fFile = GetSetting(A_Name, S_Name, "File" & CStr(j), "")
        i = 0
        ' Walks forward from the newest slot and stops at the first empty slot or after ten items.
        Do While Len(fFile) And i < MaxRFiles
            Dim Sa As New System.Windows.Forms.ToolStripMenuItem
            Sa.Text = "&" & CStr(i + 1) & " " & fFile
            Sa.Tag = fFile
            AddHandler Sa.Click, AddressOf Me.ToolStripMenuItem_Click
            mLastFile.DropDownItems.Add(Sa)
            i = i + 1
            j = IIf(j + 1 < MaxRFiles, j + 1, 0)
            fFile = GetSetting(A_Name, S_Name, "File" & CStr(j), "")
        Loop
    End Sub

    Public Function InRecentFiles(ByVal strFile As String) As Integer
        Dim bC As Boolean
        bC = False
        Dim i As Integer
        i = 0
        ' Mid from character 4 drops the "&N " prefix; positions past the item count never match,
        ' so the loop runs on until i reaches 10.
        Do Until mLastFile.DropDownItems.Count > i AndAlso strFile = Mid(mLastFile.DropDownItems(i).Text, 4)
            i = i + 1
            If i > MaxRFiles - 1 Then
                bC = True
                Exit Do
            End If
        Loop
        If bC = False Then
            InRecentFiles = i
        Else
            InRecentFiles = 11
        End If
    End Function

    Public Sub ClearRecentFiles()
        ' DeleteSetting raises an error for a key that does not exist, so missing slots are
        ' skipped.
        On Error Resume Next
        Dim i As Integer
        DeleteSetting(A_Name, S_Name, "FirstFile")
        For i = 0 To MaxRFiles
            DeleteSetting(A_Name, S_Name, "File" & CStr(i))
        Next
    End Sub

    Public Sub UpdateRecentFiles(ByVal fIndex As Integer)
        ' Position 0 is already the newest entry.
        If fIndex = 0 Then Exit Sub
        Dim Ni As Integer
        Dim nNext As Integer
        Dim fFile As String
        Dim a As String
        Dim nFirst As Integer
        nFirst = Val(GetSetting(A_Name, S_Name, "FirstFile", "0"))
        ' Position 9 is the slot just before FirstFile, so moving FirstFile back one makes it
        ' newest with no copying; for example FirstFile 3 becomes 2.
        If fIndex = 9 Then
            nFirst = IIf(nFirst - 1 >= 0, nFirst - 1, 9)
            SaveSetting(A_Name, S_Name, "FirstFile", CStr(nFirst))
            ReadRecentFiles()
            Exit Sub
        End If
        ' Converts the menu position to a slot, e.g. FirstFile 3 and position 2 give slot 5; slots
        ' 4 and 3 are then copied forward into 5 and 4.
        Ni = fIndex + nFirst
        If Ni >= MaxRFiles Then Ni = Ni - MaxRFiles
        fFile = GetSetting(A_Name, S_Name, "File" & CStr(Ni), "")
        nNext = IIf(Ni - 1 >= 0, Ni - 1, 9)
        a = GetSetting(A_Name, S_Name, "File" & CStr(nNext), "")
        Do Until nFirst = Ni Or Not (Len(a) > 0)
            SaveSetting(A_Name, S_Name, "File" & CStr(Ni), a)
            Ni = nNext
            nNext = IIf(Ni - 1 >= 0, Ni - 1, 9)
            a = GetSetting(A_Name, S_Name, "File" & CStr(nNext), "")
        Loop
        ' The saved path fills the freed FirstFile slot, putting it first.
        SaveSetting(A_Name, S_Name, "File" & CStr(nFirst), fFile)
        ReadRecentFiles()
    End Sub
End Class
