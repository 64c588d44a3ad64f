' Client proxy that calls a SOAP web service over HTTP. It can check an account's credit, send
' text messages in several argument variants, query delivery status and read received messages.
' Each remote operation appears three ways: a blocking function that hands its arguments to Invoke
' and unboxes the first result, an Async pair that starts the same call through InvokeAsync, and a
' private callback that turns the base class's completion arguments into a typed event. The
' constructor takes the endpoint from application settings. The Url and UseDefaultCredentials
' wrappers share one flag, so the process's default credentials are switched on automatically only
' for a localhost endpoint and are dropped when the URL moves off it, unless a caller set them.
' Each per-operation delegate field is created on first async use and reused afterwards.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.tellsms
    
    ''' <summary>
    ''' The binding name and namespace here, and the action and namespaces in each method attribute,
    ''' must match the service description, or the server will not recognise the request elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSMSSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class SendSMS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for CHECK_CREDIT; like the other fields of this kind, it
        ''' stays Nothing until the first Async call for its operation, then points at the matching
        ''' private completion method for the life of the proxy.
        ''' </summary>
        Private CHECK_CREDITOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_Sms1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_Sms2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_Sms3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_Sms4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send_Sms5OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SEND_SMS_STATUSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SEND_SMS_STATUS2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation has its own delegate and event, so completions of different operations
        ''' never share a handler.
        ''' </summary>
        Private Receive_SmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Receive_Sms2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local endpoint; while False, the Url setter may clear default
        ''' credentials by itself when the endpoint leaves localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the settings entry and chooses the initial credential behaviour
        ''' from that URL.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' MyBase.Url is still unset here, so the shadowing setter's check of the old URL
            ' yields False and it only stores the value.
            Me.Url = My.MySettings.Default.SMS_SERVICE_ir_tellsms_SendSMS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing setter, which also raises the flag as if a
                ' caller had chosen the value.
                Me.UseDefaultCredentials = true
                ' Must follow the line above: it lowers the flag that setter just raised, so
                ' default credentials stay an automatic choice that a later move to a non-local
                ' URL can withdraw.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is raised, so later Url changes leave
                ' UseDefaultCredentials as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment, including the constructor's, runs the
        ''' localhost credential check first.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold. Example: the endpoint is localhost on port 8080 and
                ' the flag is False from the constructor; setting a remote URL makes all three
                ' true, so default credentials are switched off. Moving from localhost port 8080
                ' to localhost port 9090 fails the third test and keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; assigning through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL must be tested before this assignment replaces it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, True or False, is recorded as
        ''' explicit and is no longer overridden by the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnCHECK_CREDITOperationCompleted once an asynchronous CHECK_CREDIT finishes,
        ''' fails or is cancelled; with no handler attached, the outcome is discarded.
        ''' </summary>
        Public Event CHECK_CREDITCompleted As CHECK_CREDITCompletedEventHandler
        
        Public Event Send_Sms1Completed As Send_Sms1CompletedEventHandler
        
        Public Event Send_Sms2Completed As Send_Sms2CompletedEventHandler
        
        Public Event Send_Sms3Completed As Send_Sms3CompletedEventHandler
        
        Public Event Send_Sms4Completed As Send_Sms4CompletedEventHandler
        
        Public Event Send_Sms5Completed As Send_Sms5CompletedEventHandler
        
        Public Event SEND_SMS_STATUSCompleted As SEND_SMS_STATUSCompletedEventHandler
        
        Public Event SEND_SMS_STATUS2Completed As SEND_SMS_STATUS2CompletedEventHandler
        
        Public Event Receive_SmsCompleted As Receive_SmsCompletedEventHandler
        
        Public Event Receive_Sms2Completed As Receive_Sms2CompletedEventHandler
        
        ''' <summary>
        ''' Literal use with the Wrapped style sends the arguments as child elements of one
        ''' CHECK_CREDIT element, in parameter order, under the given SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CHECK_CREDIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CHECK_CREDIT(ByVal USERNAME As String, ByVal PASSWORD As String) As Decimal
            ' Invoke finds this method by the name string and serializes the array against its
            ' parameters by position. The string must therefore match the function name, and the
            ' array order must match the signature. The call blocks until the reply arrives, and a
            ' fault returned by the server surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("CHECK_CREDIT", New Object() {USERNAME, PASSWORD})
            ' Element 0 of the result array is the return value, already deserialized as Decimal,
            ' so CType only unboxes it.
            Return CType(results(0),Decimal)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CHECK_CREDITAsync(ByVal USERNAME As String, ByVal PASSWORD As String)
            Me.CHECK_CREDITAsync(USERNAME, PASSWORD, Nothing)
        End Sub
        
        Public Overloads Sub CHECK_CREDITAsync(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal userState As Object)
            ' Created once per proxy and reused by every later CHECK_CREDIT async call.
            If (Me.CHECK_CREDITOperationCompleted Is Nothing) Then
                Me.CHECK_CREDITOperationCompleted = AddressOf Me.OnCHECK_CREDITOperationCompleted
            End If
            ' InvokeAsync returns at once. The delegate is later called through the
            ' synchronization context that was current when the call started, so a UI caller gets
            ' the event on its own thread. The name string also selects the synchronous
            ' CHECK_CREDIT method, whose attribute and signature define the message.
            Me.InvokeAsync("CHECK_CREDIT", New Object() {USERNAME, PASSWORD}, Me.CHECK_CREDITOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class posts when the call ends.
        ''' </summary>
        Private Sub OnCHECK_CREDITOperationCompleted(ByVal arg As Object)
            ' CHECK_CREDITCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event; testing it skips building arguments when nobody listens.
            If (Not (Me.CHECK_CREDITCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object because SendOrPostCallback requires it; the base
                ' class passes InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged; when Error is
                ' set or Cancelled is True, Results carries no usable reply.
                RaiseEvent CHECK_CREDITCompleted(Me, New CHECK_CREDITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send_Sms1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_Sms1(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String) As String
            ' The arguments go in the order USERNAME, PASSWORD, TO, TEXT. TO is bracketed only
            ' because it is a Visual Basic keyword; the element sent is still named TO.
            Dim results() As Object = Me.Invoke("Send_Sms1", New Object() {USERNAME, PASSWORD, [TO], TEXT})
            ' The reply text is returned as the server sent it; nothing here interprets it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send_Sms1Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String)
            ' Same as the five-argument overload with no user state.
            Me.Send_Sms1Async(USERNAME, PASSWORD, [TO], TEXT, Nothing)
        End Sub
        
        Public Overloads Sub Send_Sms1Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String, ByVal userState As Object)
            If (Me.Send_Sms1OperationCompleted Is Nothing) Then
                Me.Send_Sms1OperationCompleted = AddressOf Me.OnSend_Sms1OperationCompleted
            End If
            ' The array must list the same values in the same order as Send_Sms1, because the
            ' synchronous method's signature drives serialization.
            Me.InvokeAsync("Send_Sms1", New Object() {USERNAME, PASSWORD, [TO], TEXT}, Me.Send_Sms1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSend_Sms1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_Sms1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the string reply at index 0 of Results.
                RaiseEvent Send_Sms1Completed(Me, New Send_Sms1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send_Sms2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_Sms2(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean) As String
            ' API travels as an integer element and API_CHANGE_ALLOW as a boolean element, both
            ' after TEXT to match the parameter list.
            Dim results() As Object = Me.Invoke("Send_Sms2", New Object() {USERNAME, PASSWORD, [TO], TEXT, API, API_CHANGE_ALLOW})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send_Sms2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean)
            Me.Send_Sms2Async(USERNAME, PASSWORD, [TO], TEXT, API, API_CHANGE_ALLOW, Nothing)
        End Sub
        
        Public Overloads Sub Send_Sms2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal userState As Object)
            If (Me.Send_Sms2OperationCompleted Is Nothing) Then
                Me.Send_Sms2OperationCompleted = AddressOf Me.OnSend_Sms2OperationCompleted
            End If
            ' Six values, ordered exactly as in Send_Sms2.
            Me.InvokeAsync("Send_Sms2", New Object() {USERNAME, PASSWORD, [TO], TEXT, API, API_CHANGE_ALLOW}, Me.Send_Sms2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSend_Sms2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_Sms2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires on the synchronization context captured by Send_Sms2Async.
                RaiseEvent Send_Sms2Completed(Me, New Send_Sms2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send_Sms3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_Sms3(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean) As String
            ' FROM sits between TO and TEXT, so reordering these parameters would change which
            ' element each value lands in.
            Dim results() As Object = Me.Invoke("Send_Sms3", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send_Sms3Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean)
            Me.Send_Sms3Async(USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, Nothing)
        End Sub
        
        Public Overloads Sub Send_Sms3Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal userState As Object)
            If (Me.Send_Sms3OperationCompleted Is Nothing) Then
                Me.Send_Sms3OperationCompleted = AddressOf Me.OnSend_Sms3OperationCompleted
            End If
            ' Seven values; FROM stays in fourth place, as in Send_Sms3.
            Me.InvokeAsync("Send_Sms3", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW}, Me.Send_Sms3OperationCompleted, userState)
        End Sub
        
        Private Sub OnSend_Sms3OperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_Sms3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send_Sms3Completed(Me, New Send_Sms3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send_Sms4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_Sms4(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal Internation As Boolean) As String
            ' Nine arguments: FLASH, an Integer, and Internation, a Boolean, are appended after
            ' API_CHANGE_ALLOW.
            Dim results() As Object = Me.Invoke("Send_Sms4", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, Internation})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send_Sms4Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal Internation As Boolean)
            Me.Send_Sms4Async(USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, Internation, Nothing)
        End Sub
        
        Public Overloads Sub Send_Sms4Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal Internation As Boolean, ByVal userState As Object)
            If (Me.Send_Sms4OperationCompleted Is Nothing) Then
                Me.Send_Sms4OperationCompleted = AddressOf Me.OnSend_Sms4OperationCompleted
            End If
            ' Same nine values and order as Send_Sms4; the user state is kept separately, not sent
            ' to the server.
            Me.InvokeAsync("Send_Sms4", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, Internation}, Me.Send_Sms4OperationCompleted, userState)
        End Sub
        
        Private Sub OnSend_Sms4OperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_Sms4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send_Sms4Completed(Me, New Send_Sms4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send_Sms5", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send_Sms5(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal [DATE] As Date, ByVal Internation As Boolean) As String
            ' [DATE] is a Date value, which the XML serializer writes as a dateTime element; being
            ' a value type it is always sent, placed between FLASH and Internation.
            Dim results() As Object = Me.Invoke("Send_Sms5", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, [DATE], Internation})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send_Sms5Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal [DATE] As Date, ByVal Internation As Boolean)
            Me.Send_Sms5Async(USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, [DATE], Internation, Nothing)
        End Sub
        
        Public Overloads Sub Send_Sms5Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal [TO] As String, ByVal FROM As String, ByVal TEXT As String, ByVal API As Integer, ByVal API_CHANGE_ALLOW As Boolean, ByVal FLASH As Integer, ByVal [DATE] As Date, ByVal Internation As Boolean, ByVal userState As Object)
            If (Me.Send_Sms5OperationCompleted Is Nothing) Then
                Me.Send_Sms5OperationCompleted = AddressOf Me.OnSend_Sms5OperationCompleted
            End If
            ' Ten values, ordered as in Send_Sms5.
            Me.InvokeAsync("Send_Sms5", New Object() {USERNAME, PASSWORD, [TO], FROM, TEXT, API, API_CHANGE_ALLOW, FLASH, [DATE], Internation}, Me.Send_Sms5OperationCompleted, userState)
        End Sub
        
        Private Sub OnSend_Sms5OperationCompleted(ByVal arg As Object)
            If (Not (Me.Send_Sms5CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send_Sms5Completed(Me, New Send_Sms5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SEND_SMS_STATUS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SEND_SMS_STATUS(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String) As Integer
            ' Sends SEND_ID and TO along with the account pair; the reply is an integer that this
            ' code passes back without interpreting.
            Dim results() As Object = Me.Invoke("SEND_SMS_STATUS", New Object() {USERNAME, PASSWORD, SEND_ID, [TO]})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub SEND_SMS_STATUSAsync(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String)
            Me.SEND_SMS_STATUSAsync(USERNAME, PASSWORD, SEND_ID, [TO], Nothing)
        End Sub
        
        Public Overloads Sub SEND_SMS_STATUSAsync(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String, ByVal userState As Object)
            If (Me.SEND_SMS_STATUSOperationCompleted Is Nothing) Then
                Me.SEND_SMS_STATUSOperationCompleted = AddressOf Me.OnSEND_SMS_STATUSOperationCompleted
            End If
            ' Four values, in the same order as SEND_SMS_STATUS.
            Me.InvokeAsync("SEND_SMS_STATUS", New Object() {USERNAME, PASSWORD, SEND_ID, [TO]}, Me.SEND_SMS_STATUSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSEND_SMS_STATUSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SEND_SMS_STATUSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SEND_SMS_STATUSCompleted(Me, New SEND_SMS_STATUSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SEND_SMS_STATUS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SEND_SMS_STATUS2(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String, ByRef API_Exit As String) As Integer
            ' Only four inputs go out; API_Exit is ByRef, so the reply returns it as a second
            ' output rather than the request sending it.
            Dim results() As Object = Me.Invoke("SEND_SMS_STATUS2", New Object() {USERNAME, PASSWORD, SEND_ID, [TO]})
            ' Element 0 holds the return value and element 1 the ByRef output, following the
            ' method's outputs after the return.
            API_Exit = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub SEND_SMS_STATUS2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String)
            Me.SEND_SMS_STATUS2Async(USERNAME, PASSWORD, SEND_ID, [TO], Nothing)
        End Sub
        
        Public Overloads Sub SEND_SMS_STATUS2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal SEND_ID As Integer, ByVal [TO] As String, ByVal userState As Object)
            If (Me.SEND_SMS_STATUS2OperationCompleted Is Nothing) Then
                Me.SEND_SMS_STATUS2OperationCompleted = AddressOf Me.OnSEND_SMS_STATUS2OperationCompleted
            End If
            ' This async form has no API_Exit parameter; the second output stays at index 1 of the
            ' Results array passed on at completion.
            Me.InvokeAsync("SEND_SMS_STATUS2", New Object() {USERNAME, PASSWORD, SEND_ID, [TO]}, Me.SEND_SMS_STATUS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSEND_SMS_STATUS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SEND_SMS_STATUS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SEND_SMS_STATUS2Completed(Me, New SEND_SMS_STATUS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Receive_Sms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Receive_Sms(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String) As String
            ' NUMBER is the only argument beyond the account pair; the reply comes back as a
            ' single string.
            Dim results() As Object = Me.Invoke("Receive_Sms", New Object() {USERNAME, PASSWORD, NUMBER})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Receive_SmsAsync(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String)
            Me.Receive_SmsAsync(USERNAME, PASSWORD, NUMBER, Nothing)
        End Sub
        
        Public Overloads Sub Receive_SmsAsync(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String, ByVal userState As Object)
            If (Me.Receive_SmsOperationCompleted Is Nothing) Then
                Me.Receive_SmsOperationCompleted = AddressOf Me.OnReceive_SmsOperationCompleted
            End If
            ' Three values, ordered as in Receive_Sms.
            Me.InvokeAsync("Receive_Sms", New Object() {USERNAME, PASSWORD, NUMBER}, Me.Receive_SmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceive_SmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Receive_SmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Receive_SmsCompleted(Me, New Receive_SmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Receive_Sms2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Receive_Sms2(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String) As Result_Receive()
            Dim results() As Object = Me.Invoke("Receive_Sms2", New Object() {USERNAME, PASSWORD, NUMBER})
            ' The reply is deserialized into an array of Result_Receive; the result can be Nothing
            ' or an empty array depending on what the reply contains, so callers should allow for
            ' both.
            Return CType(results(0),Result_Receive())
        End Function
        
        Public Overloads Sub Receive_Sms2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String)
            Me.Receive_Sms2Async(USERNAME, PASSWORD, NUMBER, Nothing)
        End Sub
        
        Public Overloads Sub Receive_Sms2Async(ByVal USERNAME As String, ByVal PASSWORD As String, ByVal NUMBER As String, ByVal userState As Object)
            If (Me.Receive_Sms2OperationCompleted Is Nothing) Then
                Me.Receive_Sms2OperationCompleted = AddressOf Me.OnReceive_Sms2OperationCompleted
            End If
            ' Three values, ordered as in Receive_Sms2.
            Me.InvokeAsync("Receive_Sms2", New Object() {USERNAME, PASSWORD, NUMBER}, Me.Receive_Sms2OperationCompleted, userState)
        End Sub
        
        Private Sub OnReceive_Sms2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Receive_Sms2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results at index 0 holds the Result_Receive array for handlers to read.
                RaiseEvent Receive_Sms2Completed(Me, New Receive_Sms2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which cancels the pending call started with this same userState
        ''' object; that call's completion event then arrives with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is localhost, compared without regard to case,
        ''' and whose port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing returns False before reaching the Uri constructor.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which propagates out of the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
