Imports System.Net.NetworkInformation
''' <summary>
''' Licence state of this copy. is_reg starts False and only a login the licence server accepts
''' sets it (login.vb). use_time is the trial's use count, kept in the program's settings store
''' and counted up once a start by count_use; nothing resets it.
''' </summary>
Public Module reg
    Public username As String = ""
    Public password As String = ""
    Public userid As Integer
    Public userstatus As String = ""
    Public is_reg As Boolean = False
    ' Until count_use has read the stored count, the count is unknown and counts as used up.
    Public use_time As Integer = 10
    Const pid As String = "230"

    ''' <summary>
    ''' Called once by the main window at start-up. An unreadable or unsavable count stays used up.
    ''' </summary>
    Public Sub count_use()
        Try
            Dim n As Integer = CInt(GetSetting("welvidor_eng", "reg", "use_time", "0")) + 1
            SaveSetting("welvidor_eng", "reg", "use_time", CStr(n))
            use_time = n
        Catch ex As Exception
            use_time = Math.Max(use_time, 10)
        End Try
    End Sub

    Private Function cpu_id() As String
        Return Environment.MachineName & "-" & Environment.ProcessorCount & "-" & Environment.OSVersion.Platform
    End Function

    Private Function mac_id() As String
        Try
            For Each n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim s As String = n.GetPhysicalAddress().ToString()
                If s <> "" AndAlso s.Trim("0"c) <> "" Then Return s
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The licence server's answer for this user on this machine, or "server error" when there is
    ''' no answer.
    ''' </summary>
    Public Function check_login(ByVal username As String, ByVal password As String, ByVal ptype As String) As String
        Try
            Dim s As String = New guanlian_reg_check.Service11().checkUserLogin(username, password, cpu_id(), mac_id(), pid, ptype)
            If String.IsNullOrEmpty(s) Then Return "server error"
            Return s
        Catch ex As Exception
            Return "server error"
        End Try
    End Function

    ''' <summary>
    ''' False when the server says the account is in use on another computer ("have_use", as
    ''' check_login says it); no answer is not taken as that.
    ''' </summary>
    Public Function check_other_login() As Boolean
        Try
            Return New guanlian_reg_check.Service11().check_other_is_login(username, userid) <> "have_use"
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Takes the server's use count for the user when it is higher. Reads no local file and never
    ''' sets is_reg.
    ''' </summary>
    Public Sub getRegInfo()
        Try
            use_time = Math.Max(use_time, CInt(Val(New guanlian_reg_check.Service11().downUseInfo(username, use_time))))
        Catch ex As Exception
        End Try
    End Sub

    Public Function EnText(ByVal text As String, ByVal key As String) As String
        Return New Crypt().Encrypt(text, key)
    End Function
End Module
