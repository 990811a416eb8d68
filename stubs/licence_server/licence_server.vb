' A stand-in for the vendor's servers (licence web service Service11, product site, purchase page),
' which cannot be had. It listens on 127.0.0.1 only and always refuses: no answer contains "ok",
' no login, registration or licence file is ever granted, and nothing in it or any setting changes that.
' Start: mono stubs/licence_server/bin/Debug/net48/licence_server.exe [port]   (default 8731, the
' port of the program's settings site_url and welvidor_guanlian_reg_check_Service)
Imports System.IO
Imports System.Net
Imports System.Text

Module licence_server
    ReadOnly uses As New Dictionary(Of String, Integer)
    ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly tns As XNamespace = "http://tempuri.org/"

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8731")
        Dim l As New HttpListener()
        l.Prefixes.Add("http://127.0.0.1:" & port & "/")
        l.Start()
        Console.WriteLine("licence stand-in listening on http://127.0.0.1:" & port & "/")
        Do
            Dim c As HttpListenerContext = l.GetContext()
            Try
                answer(c)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            c.Response.Close()
        Loop
    End Sub

    Sub answer(ByVal c As HttpListenerContext)
        Dim path As String = c.Request.Url.AbsolutePath.ToLower()
        Dim body As String = New StreamReader(c.Request.InputStream, Encoding.UTF8).ReadToEnd()
        Console.WriteLine(c.Request.HttpMethod & " " & c.Request.Url.PathAndQuery & " " & c.Request.Headers("SOAPAction"))
        If c.Request.HttpMethod = "POST" AndAlso path.EndsWith(".asmx") Then
            Dim call1 As XElement = XDocument.Parse(body).Root.Element(soap + "Body").Elements().First()
            Dim m As String = call1.Name.LocalName
            Dim p = Function(n As String) CStr(call1.Element(tns + n))
            Dim r As XElement = New XElement(tns + (m & "Response"))
            Dim v As String = result(m, p)
            If m <> "upUseInfo" Then r.Add(New XElement(tns + (m & "Result"), v))
            Dim env As New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", soap), New XElement(soap + "Body", r))
            send(c, 200, "text/xml; charset=utf-8", "<?xml version=""1.0"" encoding=""utf-8""?>" & env.ToString(SaveOptions.DisableFormatting))
        ElseIf c.Request.HttpMethod = "GET" AndAlso path = "/" Then
            send(c, 200, "text/html; charset=utf-8", "<html><body>Product site (local stand-in).</body></html>")
        ElseIf c.Request.HttpMethod = "POST" AndAlso path = "/product_reg.aspx" Then
            send(c, 200, "text/html; charset=utf-8", "<html><body>Order not processed: unpaid. Nothing was registered.</body></html>")
        Else
            send(c, 404, "text/plain", "not found")
        End If
    End Sub

    ' The refusals of the licence service (document/literal; namespace http://tempuri.org/).
    Function result(ByVal m As String, ByVal p As Func(Of String, String)) As String
        Select Case m
            Case "checkUserLogin", "checkUserLogin1" : Return "none_user"
            Case "check_is_can_login", "checkUserReg" : Return "false"
            Case "checkIsLock" : Return "true"
            Case "checkIsExpire" : Return "use_time_is_over"
            Case "addReg", "changeReg" : Return "no"
            Case "upUseInfo", "downUseInfo"
                Dim n As Integer = Math.Max(CInt(Val(p("xh"))), If(uses.ContainsKey(p("tt") & ""), uses(p("tt") & ""), 0))
                uses(p("tt") & "") = n
                Return CStr(n)
            Case Else : Return ""
        End Select
    End Function

    Sub send(ByVal c As HttpListenerContext, ByVal status As Integer, ByVal type As String, ByVal text As String)
        Dim b() As Byte = Encoding.UTF8.GetBytes(text)
        c.Response.StatusCode = status
        c.Response.ContentType = type
        c.Response.ContentLength64 = b.Length
        c.Response.OutputStream.Write(b, 0, b.Length)
    End Sub
End Module
