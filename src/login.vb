Imports System.Data.SqlClient
Imports System.Management
Imports IntelliLock.Licensing
''' <summary>
''' Sign-in dialog that validates an account against a remote check, shows the evaluation-period
''' status on load, and uses a timer-driven background worker to detect the same account signing in
''' on another machine.
''' </summary>
Public Class login
    Dim SqlCon As SqlConnection
    Dim Sql As String
    Dim hid As String = ""
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    Public Function [if]() As DialogResult
    End Function


    ''' <summary>
    ''' Steps run in a fixed order: network probe, non-empty field checks, then the remote login
    ''' check, whose status string picks one outcome. Any exception raised along the way, including
    ''' a bad reply format, ends in the generic busy message from the Catch block.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim a As String

        Try
            ' The probe runs before the field checks, so a failing probe goes to the Catch even
            ' when the fields are empty.
            a = power.CheckNetWork()
            ' The emptiness tests use the untrimmed text, so a value of only spaces passes here
            ' but reaches the remote check as an empty string after Trim.
            If username.Text = "" Then
                MessageBox.Show("Please enter username!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                username.Focus()
                Exit Sub
            End If
            If password.Text = "" Then
                MessageBox.Show("Please enter password!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                password.Focus()
                Exit Sub
            End If
            If a = "ok" Then

                Dim str_item As String
                ' The third argument "2" is passed through unchanged. The reply is a status word
                ' or a pipe-separated success record, and "server error" is kept apart from
                ' account-level failures.
                str_item = reg.check_login(username.Text.Trim, password.Text.Trim, "2")
                If str_item <> "server error" Then
                    ' Each recognised failure code shows its own message and returns. A code that
                    ' matches none of these and contains no "ok" falls through, and the click then
                    ' does nothing visible.
                    If str_item = "none_user" Then
                        MessageBox.Show("Invalid username or password!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        password.Focus()
                        Exit Sub
                    ElseIf str_item = "no" Then
                        MessageBox.Show("Sorry, the username and password haven't been activated!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        password.Focus()
                        Exit Sub

                    ElseIf str_item = "use_time_is_over" Then
                        MessageBox.Show("Sorry,your free trial period is due, please register!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    ElseIf str_item = "have_use" Then
                        MessageBox.Show("Sorry! Username and password have already been used by other computer!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub

                    ElseIf str_item = "activity_over" Then
                        MessageBox.Show("Sorry! The giveaway is over.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    ElseIf str_item = "activity_copyright_wrong" Then
                        MessageBox.Show(" Sorry! Giveaway user cannot update to the latest version for free!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    ElseIf str_item = "over1" Then
                        MessageBox.Show("Sorry! Please contact us.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    ElseIf str_item = "over2" Then
                        MessageBox.Show("Sorry! Please contact us.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    ElseIf str_item = "over3" Then
                        MessageBox.Show("Sorry! Please contact us.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    ' This is a substring test, so any reply containing "ok" anywhere counts as
                    ' success. The record is read as ok|id|status; for example "ok|42|trial" gives
                    ' userid 42 and userstatus "trial".
                    If str_item.IndexOf("ok") <> -1 Then
                        ' Username and password must be set on reg before getRegInfo is called,
                        ' since that call follows them.
                        reg.username = username.Text.Trim
                        reg.password = password.Text.Trim
                        reg.getRegInfo()
                        ' The INI writes happen before the reply is split. If the id later fails
                        ' to parse, the credentials are already saved even though the Catch
                        ' reports a network problem.
                        power.WriteINI("SYSTEM", "login_username", reg.username, power.iniPath)
                        ' The password is stored only in the form returned by reg.EnText with this
                        ' fixed key string.
                        power.WriteINI("SYSTEM", "login_password", reg.EnText(reg.password, "@#13$$).,][00"), power.iniPath)
                        Dim s_arry As String()
                        reg.username = username.Text.Trim
                        s_arry = str_item.Split("|"c)
                        ' A reply with fewer than three fields, or a non-numeric second field,
                        ' throws here and ends in the Catch.
                        reg.userid = Integer.Parse(s_arry(1))
                        reg.userstatus = s_arry(2)
                        reg.is_reg = True
                        Dim ss As String
                        ' The license location is the configured site_url followed by
                        ' active/<userid>/gl.txt. For userid 42 that is site_url &
                        ' "active/42/gl.txt", saved as gl.license in the startup folder.
                        ss = My.Settings.site_url & "active/" & reg.userid & "/gl.txt"
                        power.DownFile(ss, Application.StartupPath & "/gl.license")
                        MessageBox.Show("Congratulations, register successfully! The software will automatically restart.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' A new instance of the executable is started without waiting, and then
                        ' this process exits, so the downloaded license is picked up on the fresh
                        ' start.
                        Shell(Application.ExecutablePath, AppWinStyle.NormalFocus, False)
                        Application.Exit()
                        Me.DialogResult = DialogResult.OK
                        Exit Sub

                    End If
                Else
                    a = "server error"
                    MessageBox.Show("Server error , please contact us!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else

                MessageBox.Show("Please connect Internet to check your identification!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            End If

        Catch ex As Exception
            MessageBox.Show("The network is busy. Try again in a few moments.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    Private Sub login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 582

        Dim hh As String
        ' The boolean flags are passed straight to the licensing library's GetHardwareID, and its
        ' text is only displayed.
        hh = HardwareID.GetHardwareID(True, True, True, True, True, False)
        hhid.Text = hh

        Dim trial_days, trial_days_current As Integer

        trial_days = EvaluationMonitor.CurrentLicense.ExpirationDays
        trial_days_current = EvaluationMonitor.CurrentLicense.ExpirationDays_Current
        Dim trial_days_left As Integer
        ' Days left are clamped at zero. With 30 allowed and 12 used the label reads 12/30 and 18
        ' days left; with 30 allowed and 35 used it reads 35/30 and 0 days left.
        If trial_days - trial_days_current <= 0 Then
            trial_days_left = 0
        Else
            trial_days_left = trial_days - trial_days_current
        End If
        lbl_tip.Text = "For Freetrial Users: You have used " & trial_days_current & "/" & trial_days & ", " & trial_days_left & " days left."

        Select Case power.copyright_type
            Case "normal"
                LinkLabel2.Text = "Buy CyvoDor Standard"
                Me.Text = "Buy CyvoDor Standard"

            Case "deluxe"
                LinkLabel2.Text = "Buy CyvoDor Platinum"
                Me.Text = "Buy CyvoDor Platinum"
            Case "data"
                LinkLabel2.Text = "Buy CyvoDor Deluxe"
                Me.Text = "Buy CyvoDor Deluxe"

        End Select
    End Sub

    ''' <summary>
    ''' Swallows single-quote (39) and double-quote (34) keystrokes so those characters never reach
    ''' the box; every other key passes through.
    ''' </summary>
    Private Sub user_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(39) Or e.KeyChar = Chr(34) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


    ''' <summary>
    ''' Same quote filtering as user_KeyPress, for the password box.
    ''' </summary>
    Private Sub pass_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(39) Or e.KeyChar = Chr(34) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.cyvodor.example/reg.asp")

    End Sub


    ''' <summary>
    ''' Each tick starts the other-login check only when the previous run has finished, so checks
    ''' never overlap.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_reg1.Tick
        If Not (BackgroundWorker1.IsBusy) Then
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Setting Cancel before Close lets a caller of ShowDialog tell dismissal apart from a
        ' successful login.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.cyvodor.example/forget_password.asp")
    End Sub


    ''' <summary>
    ''' Runs on the worker thread. When check_other_login returns False, it stops further polling,
    ''' offers to save the open design through power.save_dt1, and then ends the application
    ''' whatever the answer.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If Not reg.check_other_login() Then
            Timer_reg1.Enabled = False
            If MessageBox.Show("Your account is being used by another computer, do you want to save the current design document?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                power.save_dt1()
            End If

            Application.Exit()

        End If
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_reg2.Tick
        ' Disabling itself on its first tick makes this timer fire at most once per enable.
        Timer_reg2.Enabled = False
    End Sub


    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case power.copyright_type
            Case "normal"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_1.htm")

            Case "deluxe"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_2.htm")
            Case "data"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_3.htm")
        End Select

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Select Case power.copyright_type
            Case "normal"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_1.htm")

            Case "deluxe"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_2.htm")
            Case "data"
                System.Diagnostics.Process.Start("http://www.cyvodor.example/buy_3.htm")
        End Select
    End Sub


    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("mailto:support@cyvodor.example")
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub


    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub


End Class
