' Acts as a SOAP client proxy for a remote messaging service covering sending, receiving, balance,
' password change, delivery status and report queries. Each remote operation has three members
' that work together: a blocking method that calls Invoke and casts the first result, an Async
' pair that calls InvokeAsync with a lazily cached completion delegate, and a private completion
' handler that wraps the outcome in an operation-specific event-args object and raises the
' matching event. The endpoint URL comes from application settings at construction. A private
' flag, shared by the constructor and the shadowed Url and UseDefaultCredentials properties,
' decides whether default credentials are dropped when the URL moves from a local development host
' to a remote one.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.adpdigital.ws
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory "code"
    ''' opens the class in code view. The binding name and namespace tie each request to one SOAP
    ''' binding. The XmlInclude entries let the serializer write and read MessageObject and Result
    ''' wherever a base-typed slot in a request or response holds one of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MessagingServiceSoapBinding", [Namespace]:="http://www.adpdigital.com/services/messaging"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Result))>  _
    Public Class JaxRpcMessagingServiceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field holds one completion delegate per operation. It starts as
        ''' Nothing and is created on the first Async call, so later calls reuse the same delegate
        ''' instead of allocating a new one.
        ''' </summary>
        Private sendMultipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private changePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private receiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private receive2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private reportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private statusReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is true once the caller, or the constructor for a non-local URL, has taken
        ''' charge of UseDefaultCredentials. While it is false, the Url setter may turn default
        ''' credentials off again when the endpoint leaves the local host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, so the local-to-remote
            ' credential check runs here too. At this point the flag is still at its default of
            ' False.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_com_adpdigital_ws_JaxRpcMessagingServiceService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote URL the flag is set to true, so later Url changes never alter
                ' UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Url shadows the base property so that changing the endpoint can reset credentials that
        ''' were only switched on for a local host.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly, not the shadowed one, so the
                    ' explicit-set flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property marks the credential choice as explicit. After
        ''' that, the Url setter no longer overrides it.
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
        ''' Each Completed event fires only from its matching private handler after an Async call
        ''' finishes. The event args carry the result, any error, the cancel state and the caller's
        ''' userState.
        ''' </summary>
        Public Event sendMultipleCompleted As sendMultipleCompletedEventHandler
        
        Public Event getBalanceCompleted As getBalanceCompletedEventHandler
        
        Public Event changePasswordCompleted As changePasswordCompletedEventHandler
        
        Public Event getStatusCompleted As getStatusCompletedEventHandler
        
        Public Event receiveCompleted As receiveCompletedEventHandler
        
        Public Event receive2Completed As receive2CompletedEventHandler
        
        Public Event sendCompleted As sendCompletedEventHandler
        
        Public Event reportCompleted As reportCompletedEventHandler
        
        Public Event statusReportCompleted As statusReportCompletedEventHandler
        
        ''' <summary>
        ''' The attribute sends this as a document/literal wrapped call. Parameters become child
        ''' elements of a request wrapper in the service namespace, and the empty SOAPAction means
        ''' no action value is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMultiple(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal sourcePort As String, ByVal destPort As String, ByVal messageType As Short, ByVal longSupported As Boolean, <System.Xml.Serialization.XmlElementAttribute("messages")> ByVal messages() As MultiAddressMessageObject) As <System.Xml.Serialization.XmlElementAttribute("sendMultipleReturn")> SendResult
            ' Invoke serializes the array in this exact order against the method signature.
            ' Reordering the entries would send values under the wrong element names. A SOAP fault
            ' from the server surfaces as an exception here.
            Dim results() As Object = Me.Invoke("sendMultiple", New Object() {userName, password, shortNumber, sourcePort, destPort, messageType, longSupported, messages})
            ' results(0) is the deserialized return element. Results are positional, so index 0 is
            ' the only result this operation defines.
            Return CType(results(0),SendResult)
        End Function
        
        Public Overloads Sub sendMultipleAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal sourcePort As String, ByVal destPort As String, ByVal messageType As Short, ByVal longSupported As Boolean, ByVal messages() As MultiAddressMessageObject)
            ' This overload passes Nothing as userState, so the completion event reports no caller
            ' token.
            Me.sendMultipleAsync(userName, password, shortNumber, sourcePort, destPort, messageType, longSupported, messages, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the completion event args and is the key CancelAsync uses to
        ''' find this call. Distinct values let concurrent calls be told apart.
        ''' </summary>
        Public Overloads Sub sendMultipleAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal sourcePort As String, ByVal destPort As String, ByVal messageType As Short, ByVal longSupported As Boolean, ByVal messages() As MultiAddressMessageObject, ByVal userState As Object)
            If (Me.sendMultipleOperationCompleted Is Nothing) Then
                Me.sendMultipleOperationCompleted = AddressOf Me.OnsendMultipleOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, the cached delegate is posted
            ' back through the caller's synchronization context.
            Me.InvokeAsync("sendMultiple", New Object() {userName, password, shortNumber, sourcePort, destPort, messageType, longSupported, messages}, Me.sendMultipleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class. Its Results array is handed
        ''' to the event args unchanged, so reading the result is left to
        ''' sendMultipleCompletedEventArgs.
        ''' </summary>
        Private Sub OnsendMultipleOperationCompleted(ByVal arg As Object)
            ' sendMultipleCompletedEvent is the backing delegate Visual Basic creates for the
            ' event. If no handler is attached, the outcome, including any error, is dropped
            ' without being raised.
            If (Not (Me.sendMultipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendMultipleCompleted(Me, New sendMultipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBalance(ByVal userName As String, ByVal password As String, ByVal facilityId As Short) As <System.Xml.Serialization.XmlElementAttribute("getBalanceReturn")> BalanceResult
            ' Only the credentials and facilityId are sent, and the reply is cast to
            ' BalanceResult.
            Dim results() As Object = Me.Invoke("getBalance", New Object() {userName, password, facilityId})
            Return CType(results(0),BalanceResult)
        End Function
        
        Public Overloads Sub getBalanceAsync(ByVal userName As String, ByVal password As String, ByVal facilityId As Short)
            Me.getBalanceAsync(userName, password, facilityId, Nothing)
        End Sub
        
        Public Overloads Sub getBalanceAsync(ByVal userName As String, ByVal password As String, ByVal facilityId As Short, ByVal userState As Object)
            If (Me.getBalanceOperationCompleted Is Nothing) Then
                Me.getBalanceOperationCompleted = AddressOf Me.OngetBalanceOperationCompleted
            End If
            Me.InvokeAsync("getBalance", New Object() {userName, password, facilityId}, Me.getBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OngetBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.getBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getBalanceCompleted(Me, New getBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changePassword(ByVal userName As String, ByVal currentPassword As String, ByVal newPassword As String) As <System.Xml.Serialization.XmlElementAttribute("changePasswordReturn")> Short
            Dim results() As Object = Me.Invoke("changePassword", New Object() {userName, currentPassword, newPassword})
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub changePasswordAsync(ByVal userName As String, ByVal currentPassword As String, ByVal newPassword As String)
            Me.changePasswordAsync(userName, currentPassword, newPassword, Nothing)
        End Sub
        
        Public Overloads Sub changePasswordAsync(ByVal userName As String, ByVal currentPassword As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.changePasswordOperationCompleted Is Nothing) Then
                Me.changePasswordOperationCompleted = AddressOf Me.OnchangePasswordOperationCompleted
            End If
            Me.InvokeAsync("changePassword", New Object() {userName, currentPassword, newPassword}, Me.changePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnchangePasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.changePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent changePasswordCompleted(Me, New changePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStatus(ByVal messageId As Long) As <System.Xml.Serialization.XmlElementAttribute("getStatusReturn")> Short
            Dim results() As Object = Me.Invoke("getStatus", New Object() {messageId})
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub getStatusAsync(ByVal messageId As Long)
            Me.getStatusAsync(messageId, Nothing)
        End Sub
        
        Public Overloads Sub getStatusAsync(ByVal messageId As Long, ByVal userState As Object)
            If (Me.getStatusOperationCompleted Is Nothing) Then
                Me.getStatusOperationCompleted = AddressOf Me.OngetStatusOperationCompleted
            End If
            Me.InvokeAsync("getStatus", New Object() {messageId}, Me.getStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OngetStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.getStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStatusCompleted(Me, New getStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function receive(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer) As <System.Xml.Serialization.XmlElementAttribute("receiveReturn")> ReceiveResult
            Dim results() As Object = Me.Invoke("receive", New Object() {userName, password, shortNumber, start, maxSize})
            Return CType(results(0),ReceiveResult)
        End Function
        
        Public Overloads Sub receiveAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer)
            Me.receiveAsync(userName, password, shortNumber, start, maxSize, Nothing)
        End Sub
        
        Public Overloads Sub receiveAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer, ByVal userState As Object)
            If (Me.receiveOperationCompleted Is Nothing) Then
                Me.receiveOperationCompleted = AddressOf Me.OnreceiveOperationCompleted
            End If
            Me.InvokeAsync("receive", New Object() {userName, password, shortNumber, start, maxSize}, Me.receiveOperationCompleted, userState)
        End Sub
        
        Private Sub OnreceiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.receiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent receiveCompleted(Me, New receiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function receive2(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer, ByVal encoding As Integer) As <System.Xml.Serialization.XmlElementAttribute("receive2Return")> ReceiveResult
            Dim results() As Object = Me.Invoke("receive2", New Object() {userName, password, shortNumber, start, maxSize, encoding})
            Return CType(results(0),ReceiveResult)
        End Function
        
        Public Overloads Sub receive2Async(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer, ByVal encoding As Integer)
            Me.receive2Async(userName, password, shortNumber, start, maxSize, encoding, Nothing)
        End Sub
        
        Public Overloads Sub receive2Async(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal start As Long, ByVal maxSize As Integer, ByVal encoding As Integer, ByVal userState As Object)
            If (Me.receive2OperationCompleted Is Nothing) Then
                Me.receive2OperationCompleted = AddressOf Me.Onreceive2OperationCompleted
            End If
            Me.InvokeAsync("receive2", New Object() {userName, password, shortNumber, start, maxSize, encoding}, Me.receive2OperationCompleted, userState)
        End Sub
        
        Private Sub Onreceive2OperationCompleted(ByVal arg As Object)
            If (Not (Me.receive2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent receive2Completed(Me, New receive2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function send(ByVal userName As String, ByVal password As String, ByVal sourceNo As String, <System.Xml.Serialization.XmlElementAttribute("destNo")> ByVal destNo() As String, ByVal sourcePort As String, ByVal destPort As String, <System.Xml.Serialization.XmlElementAttribute("clientId")> ByVal clientId() As String, ByVal messageType As Short, ByVal encoding As Short, ByVal longSupported As Boolean, ByVal dueTime As Date, ByVal content As String) As <System.Xml.Serialization.XmlElementAttribute("sendReturn")> SendResult
            ' This is the widest call, with twelve positional arguments. The array order must
            ' match the signature exactly, because Invoke maps values to elements by position.
            Dim results() As Object = Me.Invoke("send", New Object() {userName, password, sourceNo, destNo, sourcePort, destPort, clientId, messageType, encoding, longSupported, dueTime, content})
            Return CType(results(0),SendResult)
        End Function
        
        Public Overloads Sub sendAsync(ByVal userName As String, ByVal password As String, ByVal sourceNo As String, ByVal destNo() As String, ByVal sourcePort As String, ByVal destPort As String, ByVal clientId() As String, ByVal messageType As Short, ByVal encoding As Short, ByVal longSupported As Boolean, ByVal dueTime As Date, ByVal content As String)
            Me.sendAsync(userName, password, sourceNo, destNo, sourcePort, destPort, clientId, messageType, encoding, longSupported, dueTime, content, Nothing)
        End Sub
        
        Public Overloads Sub sendAsync(ByVal userName As String, ByVal password As String, ByVal sourceNo As String, ByVal destNo() As String, ByVal sourcePort As String, ByVal destPort As String, ByVal clientId() As String, ByVal messageType As Short, ByVal encoding As Short, ByVal longSupported As Boolean, ByVal dueTime As Date, ByVal content As String, ByVal userState As Object)
            If (Me.sendOperationCompleted Is Nothing) Then
                Me.sendOperationCompleted = AddressOf Me.OnsendOperationCompleted
            End If
            Me.InvokeAsync("send", New Object() {userName, password, sourceNo, destNo, sourcePort, destPort, clientId, messageType, encoding, longSupported, dueTime, content}, Me.sendOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendOperationCompleted(ByVal arg As Object)
            If (Not (Me.sendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendCompleted(Me, New sendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function report(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal fromClientId As String, ByVal clientId As String, ByVal fromId As String, ByVal id As String, ByVal maxSize As Integer) As <System.Xml.Serialization.XmlElementAttribute("reportReturn")> ReportResult
            Dim results() As Object = Me.Invoke("report", New Object() {userName, password, shortNumber, fromClientId, clientId, fromId, id, maxSize})
            Return CType(results(0),ReportResult)
        End Function
        
        Public Overloads Sub reportAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal fromClientId As String, ByVal clientId As String, ByVal fromId As String, ByVal id As String, ByVal maxSize As Integer)
            Me.reportAsync(userName, password, shortNumber, fromClientId, clientId, fromId, id, maxSize, Nothing)
        End Sub
        
        Public Overloads Sub reportAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal fromClientId As String, ByVal clientId As String, ByVal fromId As String, ByVal id As String, ByVal maxSize As Integer, ByVal userState As Object)
            If (Me.reportOperationCompleted Is Nothing) Then
                Me.reportOperationCompleted = AddressOf Me.OnreportOperationCompleted
            End If
            Me.InvokeAsync("report", New Object() {userName, password, shortNumber, fromClientId, clientId, fromId, id, maxSize}, Me.reportOperationCompleted, userState)
        End Sub
        
        Private Sub OnreportOperationCompleted(ByVal arg As Object)
            If (Not (Me.reportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reportCompleted(Me, New reportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://www.adpdigital.com/services/messaging", ResponseNamespace:="http://www.adpdigital.com/services/messaging", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function statusReport(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal type As String, <System.Xml.Serialization.XmlElementAttribute("ids")> ByVal ids() As Long, <System.Xml.Serialization.XmlElementAttribute("clientIds")> ByVal clientIds() As String) As <System.Xml.Serialization.XmlElementAttribute("statusReportReturn")> StatusReportResult
            Dim results() As Object = Me.Invoke("statusReport", New Object() {userName, password, shortNumber, type, ids, clientIds})
            Return CType(results(0),StatusReportResult)
        End Function
        
        Public Overloads Sub statusReportAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal type As String, ByVal ids() As Long, ByVal clientIds() As String)
            Me.statusReportAsync(userName, password, shortNumber, type, ids, clientIds, Nothing)
        End Sub
        
        Public Overloads Sub statusReportAsync(ByVal userName As String, ByVal password As String, ByVal shortNumber As String, ByVal type As String, ByVal ids() As Long, ByVal clientIds() As String, ByVal userState As Object)
            If (Me.statusReportOperationCompleted Is Nothing) Then
                Me.statusReportOperationCompleted = AddressOf Me.OnstatusReportOperationCompleted
            End If
            Me.InvokeAsync("statusReport", New Object() {userName, password, shortNumber, type, ids, clientIds}, Me.statusReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnstatusReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.statusReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent statusReportCompleted(Me, New statusReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CancelAsync forwards to the base class. A pending call whose userState matches is
        ''' abandoned, and its completion event reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether a URL points at a local development host. It is used by the
        ''' constructor and the Url setter to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' The `Is` test compares references, so it catches Nothing and the String.Empty
            ' instance itself. Any other text goes on to the Uri parse.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed URL, so a
            ' bad settings value fails here during construction.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
