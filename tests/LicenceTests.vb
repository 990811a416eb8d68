''' <summary>Registration and the trial checks: they refuse as the program writes them.</summary>
Public Class LicenceTests
    ''' <summary>
    ''' Types the user and a fixed password into a new login form, clicks Button1, and joins the
    ''' texts of every dialog seen with " | " so that the tests can search them for messages;
    ''' Finally closes the form even if the click throws.
    ''' </summary>
    Private Function Register(ByVal user As String) As String
        Dim f As New login
        Dim seen As List(Of String) = Nothing
        Try
            f.Show()
            f.username.Text = user
            f.password.Text = "secret"
            seen = WithDialogs(Sub() f.Button1.PerformClick(), Sub(d) Click(d, "OK"))
        Finally
            f.Close()
        End Try
        Return String.Join(" | ", seen)
    End Function

    <Fact>
    Public Sub Register_is_refused_by_the_licence_server()
        MainWindow()
        Assert.Contains("Invalid username or password!", Register("someone"))
        Assert.False(reg.is_reg)
    End Sub

    <Fact>
    Public Sub Register_without_a_user_name_asks_for_it()
        MainWindow()
        Assert.Contains("Please enter username!", Register(""))
    End Sub

    <Fact>
    Public Sub Slice_export_is_refused_after_ten_unregistered_uses()
        Dim w = MainWindow()
        Command(w, "File", "New")
        ' The start-up count is kept aside, and 10 puts the unregistered uses at the limit.
        Dim uses As Integer = reg.use_time
        reg.use_time = 10
        Dim ok As Boolean = True
        ' The result of out_pic is captured inside the action; the answer dismisses the refusal
        ' message with OK or Cancel.
        Dim seen = WithDialogs(Sub() ok = power.out_pic(power.dt, Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1, "home", False), Sub(d) Click(d, "OK", "Cancel"))
        ' Back to the count this start read, for the tests that export after this one.
        reg.use_time = uses
        Assert.False(ok)
        Assert.Contains("unregistered version cannot be used to export image slice", String.Join(" ", seen))
    End Sub

    <Fact>
    Public Sub Page_export_is_refused_past_thirty_slices()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        ' 0 To 30 adds 31 slices, one past the limit of 30; they are 10 tall and placed 12 apart,
        ' so none overlap.
        For i As Integer = 0 To 30
            power.add(cut1, 10, 10 + i * 12, 50, 10, "0", "", "")
        Next
        Dim ok As Boolean = True
        Dim seen = WithDialogs(Sub() ok = power.out_div(power.dt, Nothing, "home", New Label, power.fb, New ProgressBar), Sub(d) Click(d, "OK", "Cancel"))
        Assert.False(ok)
        Assert.Contains("users can only generate webpage within 30 slices", String.Join(" ", seen))
    End Sub
End Class
