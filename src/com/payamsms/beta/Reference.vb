' Client proxy for a SOAP (RPC-encoded) SMS web service that sends messages, looks up received
' messages, queries and acknowledges delivery statuses, and reads the account balance. SMSAPI
' derives from SoapHttpClientProtocol; each operation has a blocking method that hands its
' arguments, in order, to Invoke and casts the first reply element, plus two Async overloads that
' call InvokeAsync with a lazily created callback that raises the matching Completed event. The
' result classes are string-only holders that XmlSerializer fills from the replies. The event-args
' classes keep the raw reply array and rethrow the call's error when Result is read. The endpoint
' URL comes from application settings, and a shared flag records whether the caller chose
' UseDefaultCredentials, so that leaving a local endpoint can undo credentials that were only
' switched on automatically.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.payamsms.beta
    
    ''' <summary>
    ''' The binding name and the urn:SMSAPIwsdl namespace must match the service's WSDL for requests
    ''' to be accepted. The SoapInclude entries register the result types with the serializer, so
    ''' encoded replies containing them can be read back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMSAPIBinding", Namespace:="urn:SMSAPIwsdl"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(DeliveryResult)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(ReceiveResult)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(SendResult)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(MultipleSendResult))>  _
    Public Class SMSAPI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, each left Nothing until the first Async call of
        ''' that operation creates it and then reused for later calls.
        ''' </summary>
        Private SendMultipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ViewReceiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcknowledgeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStatuses_OriginalIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on because the URL was
        ''' local. Any assignment through the shadowing UseDefaultCredentials property, or a
        ''' non-local starting URL, makes it True, and the Url setter then leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below rather than the base
            ' property, so the endpoint comes from the application's settings file and can be
            ' changed there without rebuilding.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_com_payamsms_beta_JaxRpcMessagingServiceService
            ' Example: a configured URL on localhost port 8080 counts as local, so Windows default
            ' credentials are sent and the flag stays False. A localhost URL on port 80, or any
            ' other host, leaves the base default untouched and marks the choice as explicit.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can also adjust credentials; code that
        ''' holds the object typed as the base class bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold. Example: constructed with localhost on port 8080 (flag
                ' False), then Url set to an address on another host: the old URL is local, the
                ' flag is False and the new one is not local, so default credentials are turned
                ' off. Because of AndAlso, the new value is only parsed as a Uri when the first
                ' two tests pass, and then a malformed value throws before anything is assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would mark the setting as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller picked a value. After any set,
        ''' later Url changes never override credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once True this flag is never reset by any code here.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started through the matching Async method, and only from its
        ''' completion callback.
        ''' </summary>
        Public Event SendMultipleCompleted As SendMultipleCompletedEventHandler
        
        Public Event SendCompleted As SendCompletedEventHandler
        
        Public Event ViewReceiveCompleted As ViewReceiveCompletedEventHandler
        
        Public Event getStatusesCompleted As getStatusesCompletedEventHandler
        
        Public Event AcknowledgeCompleted As AcknowledgeCompletedEventHandler
        
        Public Event getStatuses_OriginalIDCompleted As getStatuses_OriginalIDCompletedEventHandler
        
        Public Event BalanceCompleted As BalanceCompletedEventHandler
        
        ''' <summary>
        ''' Sends several messages in one request. The four arrays are passed unchanged as separate
        ''' SOAP parameters, so their order and lengths are whatever the service expects; nothing
        ''' here checks that they line up.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#Send", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function SendMultiple(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumbers() As String, ByVal bodys() As String, ByVal destNos() As String, ByVal checkingMessageIds() As Long) As <System.Xml.Serialization.SoapElementAttribute("return")> MultipleSendResult()
            ' Invoke blocks until the reply arrives. The Object array is matched to the method's
            ' parameters by position, so its order must follow the signature exactly. SOAP faults
            ' surface as SoapException.
            Dim results() As Object = Me.Invoke("SendMultiple", New Object() {organization, username, password, srcNumbers, bodys, destNos, checkingMessageIds})
            ' Element 0 holds the value the service sent under the name "return". A reply of
            ' another type fails with InvalidCastException, and a null reply comes back as
            ' Nothing.
            Return CType(results(0),MultipleSendResult())
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as its user state.
        ''' </summary>
        Public Overloads Sub SendMultipleAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumbers() As String, ByVal bodys() As String, ByVal destNos() As String, ByVal checkingMessageIds() As Long)
            Me.SendMultipleAsync(organization, username, password, srcNumbers, bodys, destNos, checkingMessageIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the Completed event's arguments and is the token CancelAsync
        ''' uses to find this call.
        ''' </summary>
        Public Overloads Sub SendMultipleAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumbers() As String, ByVal bodys() As String, ByVal destNos() As String, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            ' Created on first use and kept, so repeated calls reuse one delegate instead of
            ' allocating a new one each time.
            If (Me.SendMultipleOperationCompleted Is Nothing) Then
                Me.SendMultipleOperationCompleted = AddressOf Me.OnSendMultipleOperationCompleted
            End If
            ' Returns at once. The base class runs the request in the background and posts the
            ' callback through the synchronization context captured here, so handlers run on the
            ' starting thread's context, such as a UI thread.
            Me.InvokeAsync("SendMultiple", New Object() {organization, username, password, srcNumbers, bodys, destNos, checkingMessageIds}, Me.SendMultipleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background SendMultiple call finishes, fails or is cancelled; arg is the
        ''' InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnSendMultipleOperationCompleted(ByVal arg As Object)
            ' SendMultipleCompletedEvent is the backing delegate VB creates for the event. With no
            ' handler attached, the outcome, including any error, is dropped without being seen.
            If (Not (Me.SendMultipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reply, error, cancel flag and user state are copied into the typed args; errors
                ' are not thrown here but when a handler reads Result.
                RaiseEvent SendMultipleCompleted(Me, New SendMultipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same call pattern as SendMultiple, but one source number and one body go to every number
        ''' in destNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#Send", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function Send(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumber As String, ByVal body As String, ByVal destNo() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> SendResult()
            ' Argument order must follow the signature, as in SendMultiple.
            Dim results() As Object = Me.Invoke("Send", New Object() {organization, username, password, srcNumber, body, destNo})
            Return CType(results(0),SendResult())
        End Function
        
        Public Overloads Sub SendAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumber As String, ByVal body As String, ByVal destNo() As String)
            Me.SendAsync(organization, username, password, srcNumber, body, destNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and userState handling as SendMultipleAsync, for the Send operation.
        ''' </summary>
        Public Overloads Sub SendAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal srcNumber As String, ByVal body As String, ByVal destNo() As String, ByVal userState As Object)
            If (Me.SendOperationCompleted Is Nothing) Then
                Me.SendOperationCompleted = AddressOf Me.OnSendOperationCompleted
            End If
            Me.InvokeAsync("Send", New Object() {organization, username, password, srcNumber, body, destNo}, Me.SendOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOperationCompleted(ByVal arg As Object)
            ' Without a SendCompleted handler, the result and any error are discarded.
            If (Not (Me.SendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendCompleted(Me, New SendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up received messages. number and id are sent as plain strings, with no validation
        ''' or formatting here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#ViewReceive", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function ViewReceive(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal number As String, ByVal id As String) As <System.Xml.Serialization.SoapElementAttribute("return")> ReceiveResult()
            ' Five positional arguments, in signature order; a reordering would send values under
            ' the wrong parameter names.
            Dim results() As Object = Me.Invoke("ViewReceive", New Object() {organization, username, password, number, id})
            Return CType(results(0),ReceiveResult())
        End Function
        
        Public Overloads Sub ViewReceiveAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal number As String, ByVal id As String)
            Me.ViewReceiveAsync(organization, username, password, number, id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same asynchronous pattern as the other operations, raising
        ''' ViewReceiveCompleted.
        ''' </summary>
        Public Overloads Sub ViewReceiveAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal number As String, ByVal id As String, ByVal userState As Object)
            If (Me.ViewReceiveOperationCompleted Is Nothing) Then
                Me.ViewReceiveOperationCompleted = AddressOf Me.OnViewReceiveOperationCompleted
            End If
            Me.InvokeAsync("ViewReceive", New Object() {organization, username, password, number, id}, Me.ViewReceiveOperationCompleted, userState)
        End Sub
        
        Private Sub OnViewReceiveOperationCompleted(ByVal arg As Object)
            ' Without a ViewReceiveCompleted handler, the result is dropped.
            If (Not (Me.ViewReceiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ViewReceiveCompleted(Me, New ViewReceiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries delivery status for a list of numeric IDs, returned as DeliveryResult entries
        ''' whose fields are all strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#getStatuses", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function getStatuses(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long) As <System.Xml.Serialization.SoapElementAttribute("return")> DeliveryResult()
            ' checkingIds is serialized as a long array; an empty or Nothing array is passed on as
            ' is, with no check here.
            Dim results() As Object = Me.Invoke("getStatuses", New Object() {organization, username, password, checkingIds})
            Return CType(results(0),DeliveryResult())
        End Function
        
        Public Overloads Sub getStatusesAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long)
            Me.getStatusesAsync(organization, username, password, checkingIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods; completion raises getStatusesCompleted.
        ''' </summary>
        Public Overloads Sub getStatusesAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long, ByVal userState As Object)
            If (Me.getStatusesOperationCompleted Is Nothing) Then
                Me.getStatusesOperationCompleted = AddressOf Me.OngetStatusesOperationCompleted
            End If
            Me.InvokeAsync("getStatuses", New Object() {organization, username, password, checkingIds}, Me.getStatusesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetStatusesOperationCompleted(ByVal arg As Object)
            ' Without a getStatusesCompleted handler, the result is dropped.
            If (Not (Me.getStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStatusesCompleted(Me, New getStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Acknowledges the given IDs; the reply is a string array that is passed back unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#Acknowledge", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function Acknowledge(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            Dim results() As Object = Me.Invoke("Acknowledge", New Object() {organization, username, password, checkingIds})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub AcknowledgeAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long)
            Me.AcknowledgeAsync(organization, username, password, checkingIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods; completion raises AcknowledgeCompleted.
        ''' </summary>
        Public Overloads Sub AcknowledgeAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal checkingIds() As Long, ByVal userState As Object)
            If (Me.AcknowledgeOperationCompleted Is Nothing) Then
                Me.AcknowledgeOperationCompleted = AddressOf Me.OnAcknowledgeOperationCompleted
            End If
            Me.InvokeAsync("Acknowledge", New Object() {organization, username, password, checkingIds}, Me.AcknowledgeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAcknowledgeOperationCompleted(ByVal arg As Object)
            ' Without an AcknowledgeCompleted handler, the result is dropped.
            If (Not (Me.AcknowledgeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AcknowledgeCompleted(Me, New AcknowledgeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Status query keyed by the Ids array; the operation name passed to Invoke is
        ''' getStatuses_OriginalID, so it is a separate call from getStatuses even though both
        ''' return DeliveryResult arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#getStatuses", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function getStatuses_OriginalID(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal Ids() As Long) As <System.Xml.Serialization.SoapElementAttribute("return")> DeliveryResult()
            ' Ids is sent positionally as the fourth argument, after the three credential strings.
            Dim results() As Object = Me.Invoke("getStatuses_OriginalID", New Object() {organization, username, password, Ids})
            Return CType(results(0),DeliveryResult())
        End Function
        
        Public Overloads Sub getStatuses_OriginalIDAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal Ids() As Long)
            Me.getStatuses_OriginalIDAsync(organization, username, password, Ids, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods; completion raises
        ''' getStatuses_OriginalIDCompleted.
        ''' </summary>
        Public Overloads Sub getStatuses_OriginalIDAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal Ids() As Long, ByVal userState As Object)
            If (Me.getStatuses_OriginalIDOperationCompleted Is Nothing) Then
                Me.getStatuses_OriginalIDOperationCompleted = AddressOf Me.OngetStatuses_OriginalIDOperationCompleted
            End If
            Me.InvokeAsync("getStatuses_OriginalID", New Object() {organization, username, password, Ids}, Me.getStatuses_OriginalIDOperationCompleted, userState)
        End Sub
        
        Private Sub OngetStatuses_OriginalIDOperationCompleted(ByVal arg As Object)
            ' Without a getStatuses_OriginalIDCompleted handler, the result is dropped.
            If (Not (Me.getStatuses_OriginalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStatuses_OriginalIDCompleted(Me, New getStatuses_OriginalIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the balance as the raw string from the reply; callers must parse it themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:SMSAPIwsdl#return account balance", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>  _
        Public Function Balance(ByVal organization As String, ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Only the three credential arguments are sent.
            Dim results() As Object = Me.Invoke("Balance", New Object() {organization, username, password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BalanceAsync(ByVal organization As String, ByVal username As String, ByVal password As String)
            Me.BalanceAsync(organization, username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods; completion raises BalanceCompleted.
        ''' </summary>
        Public Overloads Sub BalanceAsync(ByVal organization As String, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.BalanceOperationCompleted Is Nothing) Then
                Me.BalanceOperationCompleted = AddressOf Me.OnBalanceOperationCompleted
            End If
            Me.InvokeAsync("Balance", New Object() {organization, username, password}, Me.BalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnBalanceOperationCompleted(ByVal arg As Object)
            ' Without a BalanceCompleted handler, the result is dropped.
            If (Not (Me.BalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BalanceCompleted(Me, New BalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. The cancelled call still completes through its callback with
        ''' Cancelled set, and reading Result then throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is the text "localhost" in any letter case and
        ''' its port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string count as not local, so Uri parsing is skipped for them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for relative or malformed strings; callers here do not
            ' catch it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Data holder read from SendMultiple replies. XmlSerializer needs the implicit public
    ''' parameterless constructor and the read/write property to fill it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSAPIwsdl")>  _
    Public Class MultipleSendResult
        
        Private idField As String
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One delivery-status entry from getStatuses or getStatuses_OriginalID. ID, CheckID and Status
    ''' stay strings exactly as received, so any numeric or status meaning is left to callers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSAPIwsdl")>  _
    Public Class DeliveryResult
        
        Private idField As String
        
        Private checkIDField As String
        
        Private statusField As String
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property CheckID() As String
            Get
                Return Me.checkIDField
            End Get
            Set
                Me.checkIDField = value
            End Set
        End Property
        
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One received message from ViewReceive. Date is kept as text and not parsed, and To and Date
    ''' are bracketed because they are VB keywords.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSAPIwsdl")>  _
    Public Class ReceiveResult
        
        Private idField As String
        
        Private fromField As String
        
        Private toField As String
        
        Private dateField As String
        
        Private bodyField As String
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property From() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        Public Property [To]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        Public Property [Date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of a Send reply, pairing an ID string with a Mobile string as the service returned
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSAPIwsdl")>  _
    Public Class SendResult
        
        Private idField As String
        
        Private mobileField As String
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for SendMultipleCompleted; sender is the SMSAPI instance that ran the
    ''' call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendMultipleCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultipleCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous SendMultiple call. The base class holds the error,
    ''' the cancel flag and the user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendMultipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array from the base class; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion callback, can
        ''' build these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MultipleSendResult()
            Get
                ' Throws InvalidOperationException if the call was cancelled, or a
                ' TargetInvocationException wrapping Error if it failed, so a failed call never
                ' yields a partial Result.
                Me.RaiseExceptionIfNecessary
                ' Cast each time the property is read; the array itself is not copied, so callers
                ' share the deserialized objects.
                Return CType(Me.results(0),MultipleSendResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for SendCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendCompletedEventHandler(ByVal sender As Object, ByVal e As SendCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of an asynchronous Send call; it works like SendMultipleCompletedEventArgs but is
    ''' typed as SendResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this after a failed or cancelled call throws instead of returning.
        ''' </summary>
        Public ReadOnly Property Result() As SendResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SendResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for ViewReceiveCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ViewReceiveCompletedEventHandler(ByVal sender As Object, ByVal e As ViewReceiveCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of an asynchronous ViewReceive call, typed as ReceiveResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ViewReceiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation, otherwise returns element 0 of the reply.
        ''' </summary>
        Public ReadOnly Property Result() As ReceiveResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReceiveResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for getStatusesCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub getStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getStatusesCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of an asynchronous getStatuses call, typed as DeliveryResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation, otherwise returns the delivery entries from element 0.
        ''' </summary>
        Public ReadOnly Property Result() As DeliveryResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DeliveryResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for AcknowledgeCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub AcknowledgeCompletedEventHandler(ByVal sender As Object, ByVal e As AcknowledgeCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of an asynchronous Acknowledge call, exposing the string array reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcknowledgeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation, otherwise returns element 0 cast to a string array.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

End Namespace
