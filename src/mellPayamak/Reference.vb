' Wraps a remote SOAP service for sending text messages, checking credit and prices, querying
' delivery states and reading received messages, offering every remote operation both as a
' blocking call and as an event-based asynchronous call. A blocking method packs its arguments
' into an object array in parameter order, passes it to the base protocol's Invoke under the
' operation's name, and casts the first result back to a .NET type, along with any ByRef results.
' An asynchronous method creates its operation's callback delegate on first use and starts
' InvokeAsync with it. That callback wraps the outcome in an operation-specific event-args object
' and raises the matching Completed event. The endpoint address is read from application settings
' when the client is built, and the Url and UseDefaultCredentials properties share a flag so that
' default credentials enabled for a local endpoint are turned off again when the address moves
' elsewhere, unless a caller chose them deliberately.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mellPayamak
    
    ''' <summary>
    ''' The binding name and namespace attach these operations to one service binding.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them,
    ''' DesignerCategory makes the designer open the class as code, and XmlInclude registers BaseBL
    ''' with the XML serializer so messages carrying that type can be read and written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Send
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for SendSimpleSMS; it stays Nothing until the first
        ''' asynchronous call creates it and is then reused by every later call. Each field below
        ''' plays the same role for one other operation and is used the same way by that operation's
        ''' Async overload.
        ''' </summary>
        Private SendSimpleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSimpleSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendWithDomainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDelivery2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultiDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultiDelivery2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveries2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveries3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumber2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumber3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSms2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSMSQueueDeliveriesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the starting address was
        ''' not local; the Url setter reads it to decide whether it may switch default credentials
        ''' back off on an address change.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the client against the address stored in the application settings, then picks the
        ''' credential mode from whether that address counts as a local service.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url setter; the base address has not been set yet, so
            ' the old-address test in that setter fails and the value is simply stored.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_mellPayamak_Send
            ' A settings value that is not an absolute URI makes IsLocalFileSystemWebService throw
            ' here, so a bad setting surfaces as soon as the client is constructed.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter, which also marks the
                ' credentials as explicitly set; the next line must undo that mark, otherwise the
                ' constructor's own choice would block the later reset in the Url setter.
                Me.UseDefaultCredentials = true
                ' Leaving the flag False is what allows a later move to a non-local address to
                ' switch default credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting address the flag is set here, so later Url changes
                ' never touch UseDefaultCredentials and it stays at whatever it was until a caller
                ' changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo default credentials that were
        ''' enabled only because the previous address was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, no caller set
                ' credentials, and the new address is not local. Example: built against localhost
                ' on port 8080 (local, flag False), then assigned a remote host, default
                ' credentials are switched off. Assigning localhost on port 9000 instead keeps
                ' them on, and so does any change made after a caller set UseDefaultCredentials.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to the base property directly so the flag stays False; going through
                    ' the shadowing setter would mark the credentials as explicitly set.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the credential check, because that check
                ' must look at the old address still held by the base.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment by a caller is recorded in
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is changed first and then the flag, so assigning False also
                ' counts as explicit and stops the Url setter from changing credentials later.
                MyBase.UseDefaultCredentials = value
                ' Outside the constructor nothing sets this flag back to False, so one caller
                ' assignment opts the client out of automatic credential resets for the rest of
                ' its lifetime.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when a SendSimpleSMSAsync call finishes, and only if at least one handler is
        ''' attached at that moment; each event below is tied in the same way to one other
        ''' operation's Async overloads.
        ''' </summary>
        Public Event SendSimpleSMSCompleted As SendSimpleSMSCompletedEventHandler
        
        Public Event SendSimpleSMS2Completed As SendSimpleSMS2CompletedEventHandler
        
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        Public Event SendWithDomainCompleted As SendWithDomainCompletedEventHandler
        
        Public Event GetSmsPriceCompleted As GetSmsPriceCompletedEventHandler
        
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
        Public Event GetDelivery2Completed As GetDelivery2CompletedEventHandler
        
        Public Event GetMultiDeliveryCompleted As GetMultiDeliveryCompletedEventHandler
        
        Public Event GetMultiDelivery2Completed As GetMultiDelivery2CompletedEventHandler
        
        Public Event GetDeliveriesCompleted As GetDeliveriesCompletedEventHandler
        
        Public Event GetDeliveries2Completed As GetDeliveries2CompletedEventHandler
        
        Public Event GetDeliveries3Completed As GetDeliveries3CompletedEventHandler
        
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        Public Event SendByBaseNumberCompleted As SendByBaseNumberCompletedEventHandler
        
        Public Event SendByBaseNumber2Completed As SendByBaseNumber2CompletedEventHandler
        
        Public Event SendByBaseNumber3Completed As SendByBaseNumber3CompletedEventHandler
        
        Public Event SendSms2Completed As SendSms2CompletedEventHandler
        
        Public Event GetSMSQueueDeliveriesCompleted As GetSMSQueueDeliveriesCompletedEventHandler
        
        ''' <summary>
        ''' Sends a wrapped, literal, document-style SOAP request: the arguments become child
        ''' elements of one wrapper element named after the operation, and each element takes its
        ''' parameter's name, so renaming a parameter here changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String()
            ' Invoke blocks until the response arrives and serializes the array in the same order
            ' as the method's parameters; a SOAP fault from the service surfaces as a
            ' SoapException and a transport failure as a WebException, and neither is caught here.
            Dim results() As Object = Me.Invoke("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash})
            ' The return value is always the first element of the results Invoke hands back; CType
            ' gives it the declared String array type and throws InvalidCastException if the
            ' element holds anything else.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards Nothing as the user state, so completions from
        ''' several calls made this way carry the same UserState and cannot be told apart by it.
        ''' </summary>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            Me.SendSimpleSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns without waiting; the outcome arrives later through
        ''' SendSimpleSMSCompleted, with userState passed through unchanged so the handler can match
        ''' the result to this call.
        ''' </summary>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' The AddressOf delegate is built only on the first asynchronous call and then kept in
            ' the field for all later calls.
            If (Me.SendSimpleSMSOperationCompleted Is Nothing) Then
                Me.SendSimpleSMSOperationCompleted = AddressOf Me.OnSendSimpleSMSOperationCompleted
            End If
            ' Uses the same operation name and argument order as the blocking form; errors are not
            ' thrown from here but captured and passed to the callback.
            Me.InvokeAsync("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context captured when the call
        ''' started, with arg carrying the results, any error, the cancellation flag and the
        ''' caller's user state.
        ''' </summary>
        Private Sub OnSendSimpleSMSOperationCompleted(ByVal arg As Object)
            ' SendSimpleSMSCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the event; when no handler is attached the event args are never built and the
            ' outcome, including any error, is dropped.
            If (Not (Me.SendSimpleSMSCompletedEvent) Is Nothing) Then
                ' The base protocol passes an InvokeCompletedEventArgs to this callback, so the
                ' cast gives access to its Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed over as the raw object array, so the typed value is read out
                ' of it by SendSimpleSMSCompletedEventArgs rather than here.
                RaiseEvent SendSimpleSMSCompleted(Me, New SendSimpleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS2(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' Same call shape as SendSimpleSMS, except that the recipient is a single string
            ' rather than an array and the response is one string.
            Dim results() As Object = Me.Invoke("SendSimpleSMS2", New Object() {username, password, [to], from, text, isflash})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            Me.SendSimpleSMS2Async(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' This operation has its own callback field, so its completions raise only
            ' SendSimpleSMS2Completed and never the SendSimpleSMS event.
            If (Me.SendSimpleSMS2OperationCompleted Is Nothing) Then
                Me.SendSimpleSMS2OperationCompleted = AddressOf Me.OnSendSimpleSMS2OperationCompleted
            End If
            Me.InvokeAsync("SendSimpleSMS2", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSimpleSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSimpleSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSimpleSMS2Completed(Me, New SendSimpleSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Besides the wrapped style shared by all operations, status is marked base64Binary, so
        ''' its byte array travels as one Base64 text element rather than one element per byte.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer
            ' recId and status are sent with the request as well as read back: in wrapped style a
            ' ByRef parameter is both an input and an output element, so whatever arrays the
            ' caller passes in are serialized too.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Results holds the return value first and then the ByRef values in declared order, so
            ' index 1 is recId and index 2 is status. Example: a response with return 1, recId
            ' {501, 502} and status {0, 0} leaves the caller's variables holding those arrays and
            ' returns 1.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            ' CType(Nothing, Integer) yields 0 in Visual Basic, so an empty first result would
            ' read as 0 rather than throw.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Here recId and status are ByVal: they are still sent with the request, but the updated
        ''' arrays reach the caller only through the Results carried by SendSmsCompleted, never
        ''' through these arguments.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' The argument array has the same nine elements in the same order as the blocking
            ' SendSms, so both forms produce the same request.
            Me.InvokeAsync("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the full Results array here, so the return value and the
                ' updated recId and status arrays all reach them through
                ' SendSmsCompletedEventArgs.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendWithDomain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendWithDomain(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String) As String
            ' Like SendSimpleSMS2 with domainName appended as the seventh element; values are
            ' matched to parameters by position, so the array order must follow the parameter
            ' list.
            Dim results() As Object = Me.Invoke("SendWithDomain", New Object() {username, password, [to], from, text, isflash, domainName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String)
            Me.SendWithDomainAsync(username, password, [to], from, text, isflash, domainName, Nothing)
        End Sub
        
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String, ByVal userState As Object)
            If (Me.SendWithDomainOperationCompleted Is Nothing) Then
                Me.SendWithDomainOperationCompleted = AddressOf Me.OnSendWithDomainOperationCompleted
            End If
            ' domainName is the seventh element here as well, keeping the asynchronous request
            ' identical to the blocking one.
            Me.InvokeAsync("SendWithDomain", New Object() {username, password, [to], from, text, isflash, domainName}, Me.SendWithDomainOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendWithDomainOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendWithDomainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendWithDomainCompleted(Me, New SendWithDomainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSmsPrice(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String) As Double
            ' The two integer counts go out as the third and fourth elements, between the
            ' credentials and the sender and text; no range check is applied, so zero or negative
            ' counts are sent as given.
            Dim results() As Object = Me.Invoke("GetSmsPrice", New Object() {username, password, irancellCount, mtnCount, from, text})
            ' CType(Nothing, Double) yields 0 in Visual Basic, so an empty result would read the
            ' same as a real zero price.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String)
            Me.GetSmsPriceAsync(username, password, irancellCount, mtnCount, from, text, Nothing)
        End Sub
        
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String, ByVal userState As Object)
            If (Me.GetSmsPriceOperationCompleted Is Nothing) Then
                Me.GetSmsPriceOperationCompleted = AddressOf Me.OnGetSmsPriceOperationCompleted
            End If
            ' Integer and String arguments are boxed into the Object array; the serializer turns
            ' them back into typed elements using the parameter types of the blocking GetSmsPrice.
            Me.InvokeAsync("GetSmsPrice", New Object() {username, password, irancellCount, mtnCount, from, text}, Me.GetSmsPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmsPriceCompleted(Me, New GetSmsPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' Sends only the username and password; these travel as ordinary elements in the SOAP
            ' body, not through the protocol's Credentials property.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' With only two arguments this is the smallest request in the class, and the Double
            ' credit arrives later through GetCreditCompleted.
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal recId As Long) As Integer
            ' Takes a single Long identifier and no username or password, unlike GetDeliveries,
            ' which sends credentials with an array of identifiers.
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long)
            Me.GetDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long, ByVal userState As Object)
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            ' The Long recId is boxed into the argument array; the response Integer reaches
            ' handlers through GetDeliveryCompletedEventArgs.
            Me.InvokeAsync("GetDelivery", New Object() {recId}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery2(ByVal recId As String) As Integer
            ' Same as GetDelivery, except that the identifier is sent as a string, so an
            ' identifier already held as text need not be parsed first.
            Dim results() As Object = Me.Invoke("GetDelivery2", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String)
            Me.GetDelivery2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetDelivery2OperationCompleted Is Nothing) Then
                Me.GetDelivery2OperationCompleted = AddressOf Me.OnGetDelivery2OperationCompleted
            End If
            Me.InvokeAsync("GetDelivery2", New Object() {recId}, Me.GetDelivery2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDelivery2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDelivery2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDelivery2Completed(Me, New GetDelivery2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return is marked base64Binary, so the bytes arrive as Base64 text that the
        ''' serializer decodes into a byte array before the cast below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMultiDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultiDelivery(ByVal recId As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Sends one string identifier, the same input shape as GetDelivery2, but expects
            ' binary data back rather than a single Integer.
            Dim results() As Object = Me.Invoke("GetMultiDelivery", New Object() {recId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String)
            Me.GetMultiDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String, ByVal userState As Object)
            If (Me.GetMultiDeliveryOperationCompleted Is Nothing) Then
                Me.GetMultiDeliveryOperationCompleted = AddressOf Me.OnGetMultiDeliveryOperationCompleted
            End If
            Me.InvokeAsync("GetMultiDelivery", New Object() {recId}, Me.GetMultiDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMultiDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultiDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultiDeliveryCompleted(Me, New GetMultiDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMultiDelivery2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultiDelivery2(ByVal recId As String) As String()
            ' Same input as GetMultiDelivery, but the response is an array of strings instead of
            ' bytes.
            Dim results() As Object = Me.Invoke("GetMultiDelivery2", New Object() {recId})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String)
            Me.GetMultiDelivery2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetMultiDelivery2OperationCompleted Is Nothing) Then
                Me.GetMultiDelivery2OperationCompleted = AddressOf Me.OnGetMultiDelivery2OperationCompleted
            End If
            ' Completes through its own callback and event, separate from GetMultiDelivery even
            ' though both take the same single string.
            Me.InvokeAsync("GetMultiDelivery2", New Object() {recId}, Me.GetMultiDelivery2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMultiDelivery2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultiDelivery2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultiDelivery2Completed(Me, New GetMultiDelivery2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries(ByVal recIds() As Long, ByVal username As String, ByVal password As String) As Integer()
            ' The array of identifiers comes first, then the username and password, unlike the
            ' send methods, which begin with the credentials.
            Dim results() As Object = Me.Invoke("GetDeliveries", New Object() {recIds, username, password})
            ' The service's answer comes back as one Integer array, passed to the caller as is.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds() As Long, ByVal username As String, ByVal password As String)
            Me.GetDeliveriesAsync(recIds, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds() As Long, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDeliveriesOperationCompleted Is Nothing) Then
                Me.GetDeliveriesOperationCompleted = AddressOf Me.OnGetDeliveriesOperationCompleted
            End If
            ' Same three elements in the same order as the blocking GetDeliveries; the Integer
            ' array arrives through GetDeliveriesCompleted.
            Me.InvokeAsync("GetDeliveries", New Object() {recIds, username, password}, Me.GetDeliveriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveriesCompleted(Me, New GetDeliveriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries2(ByVal recId As String) As Integer
            ' Sends one string and returns one Integer, the same shapes as GetDelivery2, but under
            ' its own operation name and SOAP action.
            Dim results() As Object = Me.Invoke("GetDeliveries2", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDeliveries2Async(ByVal recId As String)
            Me.GetDeliveries2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveries2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetDeliveries2OperationCompleted Is Nothing) Then
                Me.GetDeliveries2OperationCompleted = AddressOf Me.OnGetDeliveries2OperationCompleted
            End If
            Me.InvokeAsync("GetDeliveries2", New Object() {recId}, Me.GetDeliveries2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveries2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveries2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveries2Completed(Me, New GetDeliveries2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries3(ByVal recId() As String, ByVal username As String, ByVal password As String) As Integer()
            ' String-identifier counterpart of GetDeliveries: an array of strings first, then the
            ' username and password, returning an Integer array.
            Dim results() As Object = Me.Invoke("GetDeliveries3", New Object() {recId, username, password})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetDeliveries3Async(ByVal recId() As String, ByVal username As String, ByVal password As String)
            Me.GetDeliveries3Async(recId, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveries3Async(ByVal recId() As String, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDeliveries3OperationCompleted Is Nothing) Then
                Me.GetDeliveries3OperationCompleted = AddressOf Me.OnGetDeliveries3OperationCompleted
            End If
            Me.InvokeAsync("GetDeliveries3", New Object() {recId, username, password}, Me.GetDeliveries3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveries3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveries3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveries3Completed(Me, New GetDeliveries3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            ' isRead is sent as an XML boolean after the credentials, and the count comes back as
            ' one Integer.
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, password, isRead})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' A cancelled or failed call still reaches OnGetInboxCountOperationCompleted, where
            ' the error and cancellation flag are passed on to the event handlers.
            Me.InvokeAsync("GetInboxCount", New Object() {username, password, isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name starts in lower case, and the Invoke string and SOAP action use the
        ''' same spelling; XML names are case-sensitive, so the spelling must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As MessagesBL()
            ' location, from, index and count follow the credentials in that order; index and
            ' count are plain integers with no check here, so any values, including negative ones,
            ' are sent as given.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, location, from, index, count})
            ' Each element of the response array is deserialized into a MessagesBL object before
            ' the cast to the typed array.
            Return CType(results(0),MessagesBL())
        End Function
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.getMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            ' Uses the same lower-case operation name as the blocking getMessages, so both forms
            ' address the same remote operation.
            Me.InvokeAsync("getMessages", New Object() {username, password, location, from, index, count}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer) As String
            ' Here text is an array and the recipient a single string, the reverse of
            ' SendSimpleSMS; bodyId goes out as the last element.
            Dim results() As Object = Me.Invoke("SendByBaseNumber", New Object() {username, password, text, [to], bodyId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumberAsync(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer)
            Me.SendByBaseNumberAsync(username, password, text, [to], bodyId, Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumberAsync(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer, ByVal userState As Object)
            If (Me.SendByBaseNumberOperationCompleted Is Nothing) Then
                Me.SendByBaseNumberOperationCompleted = AddressOf Me.OnSendByBaseNumberOperationCompleted
            End If
            Me.InvokeAsync("SendByBaseNumber", New Object() {username, password, text, [to], bodyId}, Me.SendByBaseNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumberCompleted(Me, New SendByBaseNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber2(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer) As String
            ' Same as SendByBaseNumber, except that text is a single string instead of an array.
            Dim results() As Object = Me.Invoke("SendByBaseNumber2", New Object() {username, password, text, [to], bodyId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumber2Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer)
            Me.SendByBaseNumber2Async(username, password, text, [to], bodyId, Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumber2Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer, ByVal userState As Object)
            If (Me.SendByBaseNumber2OperationCompleted Is Nothing) Then
                Me.SendByBaseNumber2OperationCompleted = AddressOf Me.OnSendByBaseNumber2OperationCompleted
            End If
            Me.InvokeAsync("SendByBaseNumber2", New Object() {username, password, text, [to], bodyId}, Me.SendByBaseNumber2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumber2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumber2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumber2Completed(Me, New SendByBaseNumber2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber3(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String) As String
            ' Drops bodyId and sends only the credentials, the text and the recipient, in that
            ' order.
            Dim results() As Object = Me.Invoke("SendByBaseNumber3", New Object() {username, password, text, [to]})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumber3Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String)
            Me.SendByBaseNumber3Async(username, password, text, [to], Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumber3Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.SendByBaseNumber3OperationCompleted Is Nothing) Then
                Me.SendByBaseNumber3OperationCompleted = AddressOf Me.OnSendByBaseNumber3OperationCompleted
            End If
            ' Four elements only, matching the four parameters of the blocking SendByBaseNumber3.
            Me.InvokeAsync("SendByBaseNumber3", New Object() {username, password, text, [to]}, Me.SendByBaseNumber3OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumber3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumber3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumber3Completed(Me, New SendByBaseNumber3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms2(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte, ByRef filterId As Integer) As Integer
            ' Extends SendSms with a ByRef filterId, so the request carries ten elements and the
            ' results carry four.
            Dim results() As Object = Me.Invoke("SendSms2", New Object() {username, password, [to], from, text, isflash, udh, recId, status, filterId})
            ' Results are read at fixed positions: 0 is the return value, 1 recId, 2 status and 3
            ' filterId; adding or reordering a ByRef parameter shifts these indexes.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            ' filterId is overwritten on every successful call, whatever value the caller passed
            ' in.
            filterId = CType(results(3),Integer)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' ByVal here: the updated recId, status and filterId come back only inside the Results
        ''' carried by SendSms2Completed.
        ''' </summary>
        Public Overloads Sub SendSms2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal filterId As Integer)
            Me.SendSms2Async(username, password, [to], from, text, isflash, udh, recId, status, filterId, Nothing)
        End Sub
        
        Public Overloads Sub SendSms2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal filterId As Integer, ByVal userState As Object)
            If (Me.SendSms2OperationCompleted Is Nothing) Then
                Me.SendSms2OperationCompleted = AddressOf Me.OnSendSms2OperationCompleted
            End If
            ' filterId is boxed as the tenth element, so the asynchronous request matches the
            ' blocking SendSms2 element for element.
            Me.InvokeAsync("SendSms2", New Object() {username, password, [to], from, text, isflash, udh, recId, status, filterId}, Me.SendSms2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSms2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSms2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSms2Completed(Me, New SendSms2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSMSQueueDeliveries", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSMSQueueDeliveries(ByVal Id() As Long, ByVal username As String, ByVal password As String) As Integer()
            ' An array of Long identifiers first, then the credentials, the same layout as
            ' GetDeliveries but under a different operation name.
            Dim results() As Object = Me.Invoke("GetSMSQueueDeliveries", New Object() {Id, username, password})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetSMSQueueDeliveriesAsync(ByVal Id() As Long, ByVal username As String, ByVal password As String)
            Me.GetSMSQueueDeliveriesAsync(Id, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetSMSQueueDeliveriesAsync(ByVal Id() As Long, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetSMSQueueDeliveriesOperationCompleted Is Nothing) Then
                Me.GetSMSQueueDeliveriesOperationCompleted = AddressOf Me.OnGetSMSQueueDeliveriesOperationCompleted
            End If
            ' The Integer array for this request arrives through GetSMSQueueDeliveriesCompleted
            ' once the call finishes.
            Me.InvokeAsync("GetSMSQueueDeliveries", New Object() {Id, username, password}, Me.GetSMSQueueDeliveriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSMSQueueDeliveriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSMSQueueDeliveriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like every completion method in this class, this raises only its own operation's
                ' event, so a handler attached to another operation's event never sees these
                ' results.
                RaiseEvent GetSMSQueueDeliveriesCompleted(Me, New GetSMSQueueDeliveriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected; this public member exposes it and cancels the pending
        ''' asynchronous call that was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher; the constructor and the Url setter both rely on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty reference return False before any parsing; any other
            ' string must be an absolute URI, because New Uri throws on relative or malformed
            ' text.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 passes both tests and returns True. The same host
            ' with no port uses the scheme default, 80 for http, which is below 1024, so it
            ' returns False, and port 8080 on any other host name also returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every address that fails either test ends here, including loopback addresses written
            ' as numbers rather than as the host name localhost.
            Return false
        End Function
    End Class
    
End Namespace
