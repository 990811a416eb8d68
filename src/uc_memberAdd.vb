Imports System.Web
Public Class uc_memberAdd
    Public flag As String
    Public id As Integer

    Dim sql As String
    Dim dt As DataTable
    Public product_type As String
    Public price1 As String
    Public price2 As String
    Public price3 As String
    Public price4 As String
    Public price5 As String
    Public price6 As String
    Private Sub orders_detailAdd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The tier is lowercased before matching. A value outside these cases leaves the radio
        ' captions and all six prices untouched.
        Select Case power.copyright_type.ToLower
            Case "normal", "taobao"
                Me.RadioButton1.Text = "1:$16/Quarter"
                Me.RadioButton2.Text = "2:$16/Quarter"
                Me.RadioButton3.Text = "3:$24/Half a Year"
                Me.RadioButton4.Text = "4:$40/Year"
                Me.RadioButton5.Text = "5:$80/3 Year"
                Me.RadioButton6.Text = "6:$160/Lifetime "
                price1 = "16"
                price2 = "16"
                price3 = "24"
                price4 = "40"
                price5 = "80"
                price6 = "160"
                ' In the normal and taobao tiers, option 1 cannot be picked, even though price1 is
                ' still set.
                RadioButton1.Enabled = False
            Case "deluxe"
                Me.RadioButton1.Text = "1:$14/Month"
                Me.RadioButton2.Text = "2:$40/Quarter"
                Me.RadioButton3.Text = "3:$72/Half a year"
                Me.RadioButton4.Text = "4:$120/Year"
                Me.RadioButton5.Text = "5:$241/3 Year"
                Me.RadioButton6.Text = "6:$361/Lifetime "
                price1 = "14"
                price2 = "40"
                price3 = "72"
                price4 = "120"
                price5 = "241"
                price6 = "361"
            Case "data", "dedecms"
                Me.RadioButton1.Text = "1:$30/Month"
                Me.RadioButton2.Text = "2:$80/Quarter"
                Me.RadioButton3.Text = "3:$129/Half a year"
                Me.RadioButton4.Text = "4:$201/Year"
                Me.RadioButton5.Text = "5:$402/3 Year"
                Me.RadioButton6.Text = "6:$522/Lifetime "
                price1 = "30"
                price2 = "80"
                price3 = "129"
                price4 = "201"
                price5 = "402"
                price6 = "522"
        End Select
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim type As String = ""
        Dim username, email, phone, qq, address, price As String
        price = ""
        phone = ""
        email = ""
        qq = ""
        address = ""
        ' Name, phone, email and address are trimmed and passed through power.filterHtml. The qq
        ' value is always sent empty.
        username = power.filterHtml(realname.Text.Trim)
        phone = power.filterHtml(Me.phone.Text.Trim)
        email = power.filterHtml(Me.email.Text.Trim)
        qq = ""
        address = power.filterHtml(Me.address.Text.Trim)
        ' The product choice is checked before the name and email, so a form with everything
        ' missing reports the product first.
        If Not (RadioButton1.Checked Or RadioButton2.Checked Or RadioButton3.Checked Or RadioButton4.Checked Or RadioButton5.Checked Or RadioButton6.Checked) Then
            MessageBox.Show("Please select the type of product!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            RadioButton6.Focus()
            Exit Sub
        End If
        If RadioButton1.Checked Then
            type = "2"
            price = price1
        End If
        If RadioButton2.Checked Then
            type = "3"
            price = price2
        End If
        If RadioButton3.Checked Then
            type = "4"
            price = price3
        End If
        If RadioButton4.Checked Then
            type = "5"
            price = price4
        End If
        If RadioButton5.Checked Then
            type = "6"
            price = price5
        End If
        If RadioButton6.Checked Then
            type = "7"
            price = price6
        End If

        If username = "" Then
            MessageBox.Show("Name cannot be empty!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            realname.Focus()
            Exit Sub
        End If
        If email = "" Then
            MessageBox.Show("Mail cannot be empty!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.email.Focus()
            Exit Sub
        End If
        ' The format is tested only after the emptiness check, so an empty address gets the
        ' empty-field message instead.
        If Not power.IsValidEmail(email) Then
            MessageBox.Show("Mail format is incorrect!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.email.Focus()
            Exit Sub
        End If

        Dim Webbrowse1 As New WebBrowser
        Dim postdata() As Byte
        Dim uriAdd As New Uri(My.Settings.site_url & "product_reg.aspx")
        Dim headers As String
        Dim targetFrame As String = "_blank"
        ' The whole request body is turned into GB2312 bytes, so the server receives the form text
        ' in that encoding.
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("gb2312")
        ' Realname and address are URL-encoded before concatenation. The login name comes from
        ' reg.username, not from this form.
        postdata = encoding.GetBytes("action=add&product=230&type=" & power.copyright_type & "&copyright=" & type & "&username=" & reg.username & "&realname=" & HttpUtility.UrlEncode(username) & "&phone=" & phone & "&email=" & email & "&qq=" & qq & "&price=" & price & "&address=" & HttpUtility.UrlEncode(address) & "")
        headers = "Content-Type: application/x-www-form-urlencoded"
        ' Supplying a byte array and a form-urlencoded header makes Navigate send a POST to
        ' uriAdd. The second argument is the target frame name, passed here as the string form of
        ' True.
        Webbrowse1.Navigate(uriAdd, CStr(True), postdata, headers)
    End Sub
End Class
