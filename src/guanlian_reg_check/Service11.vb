' Acts as a SOAP client for a remote registration and login checking service, turning each local
' method call into a document/literal request sent over HTTP to the address taken from application
' settings. Each remote operation has three parts: a blocking method that calls Invoke and unpacks
' the first reply value, a pair of Async overloads that call InvokeAsync with a completion
' delegate created on first use, and a private handler that turns the framework's completion
' arguments into a public Completed event. Every request carries the object held in
' MySoapHeaderValue as a SOAP header, so callers should assign it before making calls. The Url and
' UseDefaultCredentials properties share one flag, which decides whether moving from a local-host
' address to another address turns default credentials off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace guanlian_reg_check

    ''' <summary>
    ''' The binding attribute ties these methods to the Service11Soap binding. DebuggerStepThrough
    ''' makes the debugger step over this class instead of into it. DesignerCategory "code" opens
    ''' the class as code rather than on a designer surface. SoapHttpClientProtocol supplies XML
    ''' serialization, the HTTP transport, timeouts and the Invoke and InvokeAsync plumbing that
    ''' every method below relies on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service11Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service11
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Backing store for the header object attached to every request. The framework reaches it
        ''' through the MySoapHeaderValue property named in each SoapHeaderAttribute, so this field
        ''' and that property must stay paired. It holds Nothing until a caller assigns a header.
        ''' </summary>
        Private mySoapHeaderValueField As MySoapHeader

        ''' <summary>
        ''' Holds the upUseInfo completion callback. It is created on the first upUseInfoAsync call
        ''' and reused for every later one; each OperationCompleted field below follows the same
        ''' pattern for its own operation.
        ''' </summary>
        Private upUseInfoOperationCompleted As System.Threading.SendOrPostCallback

        Private check_is_can_loginOperationCompleted As System.Threading.SendOrPostCallback

        Private check_other_is_loginOperationCompleted As System.Threading.SendOrPostCallback

        Private downUseInfoOperationCompleted As System.Threading.SendOrPostCallback

        Private checkUserLoginOperationCompleted As System.Threading.SendOrPostCallback

        Private checkUserLogin1OperationCompleted As System.Threading.SendOrPostCallback

        Private checkUserRegOperationCompleted As System.Threading.SendOrPostCallback

        Private checkIsExpireOperationCompleted As System.Threading.SendOrPostCallback

        Private addRegOperationCompleted As System.Threading.SendOrPostCallback

        Private changeRegOperationCompleted As System.Threading.SendOrPostCallback

        Private checkIsLockOperationCompleted As System.Threading.SendOrPostCallback

        Private getRegTxtOperationCompleted As System.Threading.SendOrPostCallback

        Private get_active_member_reg_fileOperationCompleted As System.Threading.SendOrPostCallback

        Private en_strOperationCompleted As System.Threading.SendOrPostCallback

        Private de_strOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Like the fields above, this stays Nothing until doExtDealAsync first runs, so a class
        ''' that never makes async calls never builds these delegates.
        ''' </summary>
        Private doExtDealOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the constructor itself turned default credentials on for a local-host
        ''' address. It becomes true as soon as the constructor sees a non-local address or a caller
        ''' assigns UseDefaultCredentials. The Url setter reads it to decide whether it may undo
        ''' that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Takes the endpoint from the application's settings through the shadowed Url setter,
            ' so editing that setting changes the target for every instance created afterward.
            Me.Url = Global.welvidor.My.MySettings.Default.welvidor_guanlian_reg_check_Service
            ' A local-host address on port 1024 or higher makes the client send the running
            ' process's default Windows credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the explicit flag to true. The
                ' next line must come after this one so the choice is recorded as automatic.
                ' Swapping the two lines would leave the flag true, and the Url setter would then
                ' never clear these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address counts as explicitly configured, so later Url
                ' assignments never change the credential setting on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Every remote method names this property in its SoapHeaderAttribute, and the framework
        ''' reads it by that name when it builds each request. Renaming the property therefore also
        ''' means changing every attribute string that refers to it.
        ''' </summary>
        Public Property MySoapHeaderValue() As MySoapHeader
            Get
                Return Me.mySoapHeaderValueField
            End Get
            Set
                Me.mySoapHeaderValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base Url only so that a change of address can also adjust credentials. Reads
        ''' still go straight to the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three tests hold: the current address is
                ' local, the constructor rather than a caller turned credentials on, and the new
                ' address is not local. Example: an instance built for localhost on port 8080 and
                ' then pointed at a remote host passes all three tests, so credentials go off. If
                ' the caller had assigned UseDefaultCredentials first, the second test fails and
                ' the setting is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays false. Going through the
                    ' shadowed property would mark the choice as deliberate.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to inspect
                ' the old address still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property only to record that a caller chose the value on purpose.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After any assignment, whether true or false, later Url changes stop adjusting
                ' credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when an upUseInfoAsync call finishes, fails or is cancelled, and only if a
        ''' handler is attached. It carries only error, cancellation and user state because that
        ''' operation returns no value. Each Completed event below does the same, using a typed
        ''' argument class that also carries its operation's results.
        ''' </summary>
        Public Event upUseInfoCompleted As upUseInfoCompletedEventHandler

        Public Event check_is_can_loginCompleted As check_is_can_loginCompletedEventHandler

        Public Event check_other_is_loginCompleted As check_other_is_loginCompletedEventHandler

        Public Event downUseInfoCompleted As downUseInfoCompletedEventHandler

        Public Event checkUserLoginCompleted As checkUserLoginCompletedEventHandler

        Public Event checkUserLogin1Completed As checkUserLogin1CompletedEventHandler

        Public Event checkUserRegCompleted As checkUserRegCompletedEventHandler

        Public Event checkIsExpireCompleted As checkIsExpireCompletedEventHandler

        Public Event addRegCompleted As addRegCompletedEventHandler

        Public Event changeRegCompleted As changeRegCompletedEventHandler

        Public Event checkIsLockCompleted As checkIsLockCompletedEventHandler

        Public Event getRegTxtCompleted As getRegTxtCompletedEventHandler

        Public Event get_active_member_reg_fileCompleted As get_active_member_reg_fileCompletedEventHandler

        Public Event en_strCompleted As en_strCompletedEventHandler

        Public Event de_strCompleted As de_strCompletedEventHandler

        Public Event doExtDealCompleted As doExtDealCompletedEventHandler

        ''' <summary>
        ''' The SOAPAction and namespaces must match what the server expects. With Literal use and
        ''' Wrapped style, the arguments travel as child elements of one element named after the
        ''' operation, in parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/upUseInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub upUseInfo(ByVal tt As String, ByVal xh As Integer)
            ' Invoke finds this method's metadata by the name string, so the string must match the
            ' method name exactly. The call blocks until the server replies, and a SOAP fault
            ' comes back as an exception. This operation returns nothing, so the result array is
            ' ignored.
            Me.Invoke("upUseInfo", New Object() {tt, xh})
        End Sub

        ''' <summary>
        ''' Passes Nothing as the user state, so handlers cannot tell this call apart from other
        ''' calls started the same way.
        ''' </summary>
        Public Overloads Sub upUseInfoAsync(ByVal tt As String, ByVal xh As Integer)
            Me.upUseInfoAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub upUseInfoAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            ' Builds the delegate on first use only; every later call reuses the same instance.
            If (Me.upUseInfoOperationCompleted Is Nothing) Then
                Me.upUseInfoOperationCompleted = AddressOf Me.OnupUseInfoOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The framework later calls
            ' the cached delegate, through the synchronization context captured at this point,
            ' passing an InvokeCompletedEventArgs.
            Me.InvokeAsync("upUseInfo", New Object() {tt, xh}, Me.upUseInfoOperationCompleted, userState)
        End Sub

        Private Sub OnupUseInfoOperationCompleted(ByVal arg As Object)
            ' upUseInfoCompletedEvent is the hidden field Visual Basic creates for the event. With
            ' no handler attached, the outcome, including any error, is silently dropped.
            If (Not (Me.upUseInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is not used because the operation returns nothing; only error,
                ' cancellation and user state are passed on.
                RaiseEvent upUseInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/check_is_can_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function check_is_can_login(ByVal username As String, ByVal cpu As String, ByVal mac As String) As Boolean
            ' The reply array's first element holds the deserialized return value, and CType
            ' unboxes it to Boolean.
            Dim results() As Object = Me.Invoke("check_is_can_login", New Object() {username, cpu, mac})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub check_is_can_loginAsync(ByVal username As String, ByVal cpu As String, ByVal mac As String)
            Me.check_is_can_loginAsync(username, cpu, mac, Nothing)
        End Sub

        ''' <summary>
        ''' userState goes to InvokeAsync, comes back in the event arguments, and is also the key
        ''' that CancelAsync uses to find this pending call.
        ''' </summary>
        Public Overloads Sub check_is_can_loginAsync(ByVal username As String, ByVal cpu As String, ByVal mac As String, ByVal userState As Object)
            If (Me.check_is_can_loginOperationCompleted Is Nothing) Then
                Me.check_is_can_loginOperationCompleted = AddressOf Me.Oncheck_is_can_loginOperationCompleted
            End If
            Me.InvokeAsync("check_is_can_login", New Object() {username, cpu, mac}, Me.check_is_can_loginOperationCompleted, userState)
        End Sub

        Private Sub Oncheck_is_can_loginOperationCompleted(ByVal arg As Object)
            If (Not (Me.check_is_can_loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the whole Results array to the typed event arguments, together with error,
                ' cancellation and user state, so the handler can reach the returned value.
                RaiseEvent check_is_can_loginCompleted(Me, New check_is_can_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/check_other_is_login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function check_other_is_login(ByVal tt As String, ByVal xh As Integer) As String
            ' Same tt and xh arguments as upUseInfo, but this reply is a string. A Nothing element
            ' stays Nothing after CType.
            Dim results() As Object = Me.Invoke("check_other_is_login", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub check_other_is_loginAsync(ByVal tt As String, ByVal xh As Integer)
            Me.check_other_is_loginAsync(tt, xh, Nothing)
        End Sub

        ''' <summary>
        ''' Identical in shape to the other Async overloads; only the operation name, argument array
        ''' and cached delegate differ.
        ''' </summary>
        Public Overloads Sub check_other_is_loginAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.check_other_is_loginOperationCompleted Is Nothing) Then
                Me.check_other_is_loginOperationCompleted = AddressOf Me.Oncheck_other_is_loginOperationCompleted
            End If
            Me.InvokeAsync("check_other_is_login", New Object() {tt, xh}, Me.check_other_is_loginOperationCompleted, userState)
        End Sub

        Private Sub Oncheck_other_is_loginOperationCompleted(ByVal arg As Object)
            If (Not (Me.check_other_is_loginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the synchronization context captured when the call started, so a
                ' handler started from a UI thread runs back on that thread.
                RaiseEvent check_other_is_loginCompleted(Me, New check_other_is_loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downUseInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function downUseInfo(ByVal tt As String, ByVal xh As Integer) As String
            ' Blocks like the other synchronous calls; the first reply element is cast to String.
            Dim results() As Object = Me.Invoke("downUseInfo", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub downUseInfoAsync(ByVal tt As String, ByVal xh As Integer)
            Me.downUseInfoAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub downUseInfoAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.downUseInfoOperationCompleted Is Nothing) Then
                Me.downUseInfoOperationCompleted = AddressOf Me.OndownUseInfoOperationCompleted
            End If
            ' The operation name string here must match the synchronous method's name, because
            ' InvokeAsync uses it to look up the same method metadata.
            Me.InvokeAsync("downUseInfo", New Object() {tt, xh}, Me.downUseInfoOperationCompleted, userState)
        End Sub

        Private Sub OndownUseInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.downUseInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent downUseInfoCompleted(Me, New downUseInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkUserLogin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkUserLogin(ByVal username As String, ByVal password As String, ByVal cpu As String, ByVal mac As String, ByVal pid As String, ByVal ptype As String) As String
            ' Six values are sent in this order. Invoke maps them to the method's parameters by
            ' position, so reordering the array without reordering the parameters sends values
            ' under the wrong element names.
            Dim results() As Object = Me.Invoke("checkUserLogin", New Object() {username, password, cpu, mac, pid, ptype})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub checkUserLoginAsync(ByVal username As String, ByVal password As String, ByVal cpu As String, ByVal mac As String, ByVal pid As String, ByVal ptype As String)
            Me.checkUserLoginAsync(username, password, cpu, mac, pid, ptype, Nothing)
        End Sub

        Public Overloads Sub checkUserLoginAsync(ByVal username As String, ByVal password As String, ByVal cpu As String, ByVal mac As String, ByVal pid As String, ByVal ptype As String, ByVal userState As Object)
            If (Me.checkUserLoginOperationCompleted Is Nothing) Then
                Me.checkUserLoginOperationCompleted = AddressOf Me.OncheckUserLoginOperationCompleted
            End If
            ' The argument array must list the same six values in the same order as the
            ' synchronous call.
            Me.InvokeAsync("checkUserLogin", New Object() {username, password, cpu, mac, pid, ptype}, Me.checkUserLoginOperationCompleted, userState)
        End Sub

        Private Sub OncheckUserLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkUserLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkUserLoginCompleted(Me, New checkUserLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkUserLogin1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkUserLogin1(ByVal tt As String, ByVal xh As Integer) As String
            ' Takes the same two arguments as checkUserLogin rather than its six, and returns a
            ' string.
            Dim results() As Object = Me.Invoke("checkUserLogin1", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub checkUserLogin1Async(ByVal tt As String, ByVal xh As Integer)
            Me.checkUserLogin1Async(tt, xh, Nothing)
        End Sub

        Public Overloads Sub checkUserLogin1Async(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.checkUserLogin1OperationCompleted Is Nothing) Then
                Me.checkUserLogin1OperationCompleted = AddressOf Me.OncheckUserLogin1OperationCompleted
            End If
            Me.InvokeAsync("checkUserLogin1", New Object() {tt, xh}, Me.checkUserLogin1OperationCompleted, userState)
        End Sub

        Private Sub OncheckUserLogin1OperationCompleted(ByVal arg As Object)
            If (Not (Me.checkUserLogin1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results in checkUserLogin1CompletedEventArgs; each operation has its own
                ' argument class even when the result types match.
                RaiseEvent checkUserLogin1Completed(Me, New checkUserLogin1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkUserReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function checkUserReg(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String) As Boolean
            ' One of three operations whose reply is Boolean; the cast follows the declared return
            ' type.
            Dim results() As Object = Me.Invoke("checkUserReg", New Object() {regfileContent, cpu, mac})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub checkUserRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String)
            Me.checkUserRegAsync(regfileContent, cpu, mac, Nothing)
        End Sub

        Public Overloads Sub checkUserRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String, ByVal userState As Object)
            If (Me.checkUserRegOperationCompleted Is Nothing) Then
                Me.checkUserRegOperationCompleted = AddressOf Me.OncheckUserRegOperationCompleted
            End If
            ' Sends regfileContent, cpu and mac in that order, matching the synchronous signature.
            Me.InvokeAsync("checkUserReg", New Object() {regfileContent, cpu, mac}, Me.checkUserRegOperationCompleted, userState)
        End Sub

        Private Sub OncheckUserRegOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkUserRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkUserRegCompleted(Me, New checkUserRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkIsExpire", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function checkIsExpire(ByVal tt As String, ByVal xh As Integer) As String
            ' String reply from the tt and xh pair; the result is returned as received.
            Dim results() As Object = Me.Invoke("checkIsExpire", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub checkIsExpireAsync(ByVal tt As String, ByVal xh As Integer)
            Me.checkIsExpireAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub checkIsExpireAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.checkIsExpireOperationCompleted Is Nothing) Then
                Me.checkIsExpireOperationCompleted = AddressOf Me.OncheckIsExpireOperationCompleted
            End If
            Me.InvokeAsync("checkIsExpire", New Object() {tt, xh}, Me.checkIsExpireOperationCompleted, userState)
        End Sub

        Private Sub OncheckIsExpireOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkIsExpireCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with every handler here, this runs only if checkIsExpireCompleted has at
                ' least one subscriber.
                RaiseEvent checkIsExpireCompleted(Me, New checkIsExpireCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/addReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addReg(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String) As String
            ' Takes the same three arguments as checkUserReg, but returns a string rather than a
            ' Boolean.
            Dim results() As Object = Me.Invoke("addReg", New Object() {regfileContent, cpu, mac})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub addRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String)
            Me.addRegAsync(regfileContent, cpu, mac, Nothing)
        End Sub

        Public Overloads Sub addRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String, ByVal userState As Object)
            If (Me.addRegOperationCompleted Is Nothing) Then
                Me.addRegOperationCompleted = AddressOf Me.OnaddRegOperationCompleted
            End If
            Me.InvokeAsync("addReg", New Object() {regfileContent, cpu, mac}, Me.addRegOperationCompleted, userState)
        End Sub

        Private Sub OnaddRegOperationCompleted(ByVal arg As Object)
            If (Not (Me.addRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent addRegCompleted(Me, New addRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/changeReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function changeReg(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String) As String
            ' Same argument shape as addReg; only the operation name sent to the server differs.
            Dim results() As Object = Me.Invoke("changeReg", New Object() {regfileContent, cpu, mac})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub changeRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String)
            Me.changeRegAsync(regfileContent, cpu, mac, Nothing)
        End Sub

        Public Overloads Sub changeRegAsync(ByVal regfileContent As String, ByVal cpu As String, ByVal mac As String, ByVal userState As Object)
            If (Me.changeRegOperationCompleted Is Nothing) Then
                Me.changeRegOperationCompleted = AddressOf Me.OnchangeRegOperationCompleted
            End If
            Me.InvokeAsync("changeReg", New Object() {regfileContent, cpu, mac}, Me.changeRegOperationCompleted, userState)
        End Sub

        Private Sub OnchangeRegOperationCompleted(ByVal arg As Object)
            If (Not (Me.changeRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent changeRegCompleted(Me, New changeRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkIsLock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function checkIsLock(ByVal cpu As String, ByVal mac As String) As Boolean
            ' Sends only cpu and mac; the result is cast to Boolean.
            Dim results() As Object = Me.Invoke("checkIsLock", New Object() {cpu, mac})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub checkIsLockAsync(ByVal cpu As String, ByVal mac As String)
            Me.checkIsLockAsync(cpu, mac, Nothing)
        End Sub

        Public Overloads Sub checkIsLockAsync(ByVal cpu As String, ByVal mac As String, ByVal userState As Object)
            If (Me.checkIsLockOperationCompleted Is Nothing) Then
                Me.checkIsLockOperationCompleted = AddressOf Me.OncheckIsLockOperationCompleted
            End If
            ' Two-element argument array, matching the synchronous checkIsLock parameters.
            Me.InvokeAsync("checkIsLock", New Object() {cpu, mac}, Me.checkIsLockOperationCompleted, userState)
        End Sub

        Private Sub OncheckIsLockOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkIsLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkIsLockCompleted(Me, New checkIsLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getRegTxt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function getRegTxt(ByVal tt As String, ByVal xh As Integer) As String
            ' String reply for the tt and xh pair, cast from the first reply element.
            Dim results() As Object = Me.Invoke("getRegTxt", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub getRegTxtAsync(ByVal tt As String, ByVal xh As Integer)
            Me.getRegTxtAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub getRegTxtAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.getRegTxtOperationCompleted Is Nothing) Then
                Me.getRegTxtOperationCompleted = AddressOf Me.OngetRegTxtOperationCompleted
            End If
            Me.InvokeAsync("getRegTxt", New Object() {tt, xh}, Me.getRegTxtOperationCompleted, userState)
        End Sub

        Private Sub OngetRegTxtOperationCompleted(ByVal arg As Object)
            If (Not (Me.getRegTxtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getRegTxtCompleted(Me, New getRegTxtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/get_active_member_reg_file", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function get_active_member_reg_file(ByVal tt As String, ByVal xh As Integer) As String
            ' This long operation name also appears in the SOAPAction attribute and the Async
            ' calls; all three must change together.
            Dim results() As Object = Me.Invoke("get_active_member_reg_file", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub get_active_member_reg_fileAsync(ByVal tt As String, ByVal xh As Integer)
            Me.get_active_member_reg_fileAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub get_active_member_reg_fileAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.get_active_member_reg_fileOperationCompleted Is Nothing) Then
                Me.get_active_member_reg_fileOperationCompleted = AddressOf Me.Onget_active_member_reg_fileOperationCompleted
            End If
            Me.InvokeAsync("get_active_member_reg_file", New Object() {tt, xh}, Me.get_active_member_reg_fileOperationCompleted, userState)
        End Sub

        Private Sub Onget_active_member_reg_fileOperationCompleted(ByVal arg As Object)
            If (Not (Me.get_active_member_reg_fileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent get_active_member_reg_fileCompleted(Me, New get_active_member_reg_fileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/en_str", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function en_str(ByVal oldstr As String) As String
            ' Sends one string and returns one string; any change to the text is done by the
            ' server.
            Dim results() As Object = Me.Invoke("en_str", New Object() {oldstr})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub en_strAsync(ByVal oldstr As String)
            Me.en_strAsync(oldstr, Nothing)
        End Sub

        Public Overloads Sub en_strAsync(ByVal oldstr As String, ByVal userState As Object)
            If (Me.en_strOperationCompleted Is Nothing) Then
                Me.en_strOperationCompleted = AddressOf Me.Onen_strOperationCompleted
            End If
            ' Single-element argument array, so the framework writes one child element under the
            ' operation's wrapper.
            Me.InvokeAsync("en_str", New Object() {oldstr}, Me.en_strOperationCompleted, userState)
        End Sub

        Private Sub Onen_strOperationCompleted(ByVal arg As Object)
            If (Not (Me.en_strCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent en_strCompleted(Me, New en_strCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/de_str", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function de_str(ByVal oldstr As String) As String
            ' Same shape as en_str, but under a different operation name.
            Dim results() As Object = Me.Invoke("de_str", New Object() {oldstr})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub de_strAsync(ByVal oldstr As String)
            Me.de_strAsync(oldstr, Nothing)
        End Sub

        Public Overloads Sub de_strAsync(ByVal oldstr As String, ByVal userState As Object)
            If (Me.de_strOperationCompleted Is Nothing) Then
                Me.de_strOperationCompleted = AddressOf Me.Onde_strOperationCompleted
            End If
            Me.InvokeAsync("de_str", New Object() {oldstr}, Me.de_strOperationCompleted, userState)
        End Sub

        Private Sub Onde_strOperationCompleted(ByVal arg As Object)
            If (Not (Me.de_strCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent de_strCompleted(Me, New de_strCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doExtDeal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("MySoapHeaderValue")>  _
        Public Function doExtDeal(ByVal tt As String, ByVal xh As Integer) As String
            ' Final tt and xh operation, following the same pattern: the first reply element cast
            ' to String.
            Dim results() As Object = Me.Invoke("doExtDeal", New Object() {tt, xh})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub doExtDealAsync(ByVal tt As String, ByVal xh As Integer)
            Me.doExtDealAsync(tt, xh, Nothing)
        End Sub

        Public Overloads Sub doExtDealAsync(ByVal tt As String, ByVal xh As Integer, ByVal userState As Object)
            If (Me.doExtDealOperationCompleted Is Nothing) Then
                Me.doExtDealOperationCompleted = AddressOf Me.OndoExtDealOperationCompleted
            End If
            Me.InvokeAsync("doExtDeal", New Object() {tt, xh}, Me.doExtDealOperationCompleted, userState)
        End Sub

        Private Sub OndoExtDealOperationCompleted(ByVal arg As Object)
            If (Not (Me.doExtDealCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Last completion handler; like the others, it casts arg to
                ' InvokeCompletedEventArgs and copies its four parts into the typed event
                ' arguments.
                RaiseEvent doExtDealCompleted(Me, New doExtDealCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base method only to forward the call. The userState passed in must be the
        ''' same object that was given to the Async call being stopped.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an address counts as local. Both the constructor and the Url setter call
        ''' it, once for the old address and once for the new one.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string means there is no address, so the method returns false
            ' before the Uri constructor ever sees the value.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this line throw UriFormatException, which
            ' passes up to the constructor or Url setter that called it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other address, including remote hosts on any port, counts as not local.
            Return false
        End Function
    End Class

End Namespace
