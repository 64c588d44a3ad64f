' Wraps a remote SOAP service for sending SMS and voice messages and for querying credit, delivery
' status and the inbox. Each remote operation appears as a blocking function plus two event-based
' asynchronous overloads. Blocking calls pack their arguments into an object array in declared
' order, pass it to the inherited Invoke, and cast the returned array back: index 0 is the result
' and later indexes fill ByRef parameters. Asynchronous calls lazily cache one completion delegate
' per operation and hand it to InvokeAsync; that delegate re-raises the outcome as the operation's
' Completed event. Url and UseDefaultCredentials are shadowed so that credentials switched on
' automatically for a localhost endpoint are dropped when the endpoint moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.linepayamak.www
    
    ''' <summary>
    ''' WebServiceBinding gives the binding name and XML namespace that every SoapDocumentMethod
    ''' attribute below repeats for its request and response elements. XmlInclude makes the
    ''' serializer recognise BaseBL when it appears in a message as a declared xsi:type.
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Send
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for SendSmsAsync. It stays Nothing until the first asynchronous
        ''' SendSms call, then the same instance is reused for every later call on this proxy, so
        ''' one delegate serves many concurrent operations, each told apart by its userState.
        ''' </summary>
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for CorrespondSMSAsync, created on first use just like the
        ''' SendSms one.
        ''' </summary>
        Private CorrespondSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSimpleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkTextToVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendTextToVoiceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendVoiceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for AuthenticationAsync; it is Nothing until that method is
        ''' first called.
        ''' </summary>
        Private AuthenticationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPacketCountNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllShortNumbersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeliveryBulkSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for GetDeliveryAsync, the only operation here whose request
        ''' carries no username or password.
        ''' </summary>
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Separate from the GetInboxCount delegate because each remote operation needs its own
        ''' callback, and each callback builds its own event-args type.
        ''' </summary>
        Private GetInboxCount2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExpireDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lower-case like the remote operation name "getMessages". The SOAP action and element
        ''' names are case-sensitive, so these names must not be recased.
        ''' </summary>
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials was switched on by the constructor for a
        ''' localhost endpoint. Any assignment through the public UseDefaultCredentials property
        ''' sets it True, and the Url setter then leaves credentials untouched.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Initialises the base protocol before any shadowed property is touched, so the Url
            ' and credential setters below act on a ready object.
            MyBase.New
            ' Endpoint comes from the application settings. The assignment runs through the
            ' shadowed Url setter while useDefaultCredentialsSetExplicitly is still False, so that
            ' setter's localhost check also runs here.
            Me.Url = My.MySettings.Default.SMS_SERVICE_ir_linepayamak_www_Send
            ' An empty or Nothing setting is treated as not local. A non-empty setting that is not
            ' an absolute URI makes the System.Uri constructor throw, and the proxy is not built.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed property, whose setter also sets
                ' useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' Must come after the line above: it undoes the True that the setter just wrote,
                ' so the credentials are marked as chosen automatically. A later move to a remote
                ' Url can then switch them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credential setting is treated as the caller's
                ' choice, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so every endpoint change can first decide whether automatically
        ''' enabled default credentials should be dropped.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading is a plain pass-through; only assignment carries extra logic.
                Return MyBase.Url
            End Get
            Set
                ' True only when the current URL is local, credentials were set automatically, and
                ' the new URL is not local. Example: built with a localhost address on port 8080
                ' (local, flag False), then set to a remote host, so default credentials are
                ' turned off. AndAlso short-circuits, so the new value is parsed only when the
                ' first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase directly so that useDefaultCredentialsSetExplicitly stays
                    ' False; the shadowed setter would mark this automatic change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check has to see the old URL in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any outside assignment, True or False, is recorded as an explicit
        ''' choice that the Url setter must respect.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value goes straight to the base protocol, which uses it on the next request.
                MyBase.UseDefaultCredentials = value
                ' From here on, changing Url never resets credentials, even when moving from a
                ' localhost endpoint to a remote one.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        '''<remarks/>
        Public Event CorrespondSMSCompleted As CorrespondSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSimpleSMSCompleted As SendSimpleSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event SendBulkSMSCompleted As SendBulkSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendBulkTextToVoiceCompleted As SendBulkTextToVoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSendTextToVoiceStatusCompleted As GetSendTextToVoiceStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SendBulkVoiceCompleted As SendBulkVoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSendVoiceStatusCompleted As GetSendVoiceStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AuthenticationCompleted As AuthenticationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPacketCountNumberCompleted As GetPacketCountNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllShortNumbersCompleted As GetAllShortNumbersCompletedEventHandler
        
        '''<remarks/>
        Public Event DeliveryBulkSMSCompleted As DeliveryBulkSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxCount2Completed As GetInboxCount2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetExpireDateCompleted As GetExpireDateCompletedEventHandler
        
        '''<remarks/>
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, <System.Xml.Serialization.XmlArrayItemAttribute("long", IsNullable:=false)> ByRef recId As String(), ByRef status() As SByte) As Integer
            ' Argument order must match the order of the remote operation's parameters, because
            ' Invoke maps the array by position. recId and status are sent in the request as well
            ' as read back from the response.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Invoke returns the return value first and then the ByRef parameters in declared
            ' order, so index 1 is recId. The XmlArrayItem name "long" means its items travel as
            ' elements named long.
            recId = CType(results(1),String())
            ' Index 2 is the second ByRef parameter, status, returned as a signed byte array.
            status = CType(results(2),SByte())
            ' The Integer result sits at index 0. CType unboxes it, and a response without that
            ' value fails here instead of returning a default.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As String, ByVal status() As SByte)
            ' Passes Nothing as userState, so this call gets no state of its own for CancelAsync
            ' to target.
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As String, ByVal status() As SByte, ByVal userState As Object)
            ' The delegate is created once and cached. Assigning a new one on every call would
            ' also work, but reusing it avoids repeated allocation.
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' The asynchronous overloads take recId and status ByVal; they are only sent. The
            ' values the server returns for them come back solely through the SendSmsCompleted
            ' event arguments.
            Me.InvokeAsync("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base protocol when the asynchronous SendSms finishes, with an
        ''' InvokeCompletedEventArgs carrying results, error, cancellation flag and the caller's
        ''' userState.
        ''' </summary>
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            ' SendSmsCompletedEvent is the hidden field VB creates for the event. When no handler
            ' is attached, the result and any error are silently discarded.
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                ' The base protocol passes InvokeCompletedEventArgs here; the cast recovers its
                ' typed members.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is forwarded, so the event-args class has to read index
                ' 0 as the Integer result and indexes 1 and 2 as recId and status.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CorrespondSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CorrespondSMS(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal text As String(), ByVal isflash As Boolean) As String
            ' Both to and text are string arrays; they are sent as two separate lists together
            ' with the sender and flash flag.
            Dim results() As Object = Me.Invoke("CorrespondSMS", New Object() {username, password, [to], from, text, isflash})
            ' The reply is read as a single string from index 0; no ByRef values follow.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CorrespondSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean)
            ' Convenience overload without userState; it forwards Nothing as the state.
            Me.CorrespondSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CorrespondSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' Lazily caches the callback for CorrespondSMS so later calls reuse it.
            If (Me.CorrespondSMSOperationCompleted Is Nothing) Then
                Me.CorrespondSMSOperationCompleted = AddressOf Me.OnCorrespondSMSOperationCompleted
            End If
            ' The six arguments are packed in the same order as the blocking CorrespondSMS, since
            ' the remote parameters are matched by position.
            Me.InvokeAsync("CorrespondSMS", New Object() {username, password, [to], from, text, isflash}, Me.CorrespondSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous CorrespondSMS completes and turns the raw completion data
        ''' into a CorrespondSMSCompleted event.
        ''' </summary>
        Private Sub OnCorrespondSMSOperationCompleted(ByVal arg As Object)
            ' Without subscribers nothing is raised, so an asynchronous failure goes unnoticed.
            If (Not (Me.CorrespondSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on unchanged; a handler must check them before
                ' reading the result from the event arguments.
                RaiseEvent CorrespondSMSCompleted(Me, New CorrespondSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' Unlike SendSms and SendBulkSMS, the recipient here is a single string rather than an
            ' array.
            Dim results() As Object = Me.Invoke("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash})
            ' The string at index 0 is returned as the server sent it, with no parsing on this
            ' side.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' Forwards to the full overload with a Nothing userState.
            Me.SendSimpleSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' The SendSimpleSMS callback is built only on the first asynchronous call.
            If (Me.SendSimpleSMSOperationCompleted Is Nothing) Then
                Me.SendSimpleSMSOperationCompleted = AddressOf Me.OnSendSimpleSMSOperationCompleted
            End If
            ' Starts the request without blocking; completion is reported through
            ' OnSendSimpleSMSOperationCompleted.
            Me.InvokeAsync("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in SendSimpleSMSCompletedEventArgs for any attached handlers.
        ''' </summary>
        Private Sub OnSendSimpleSMSOperationCompleted(ByVal arg As Object)
            ' Checks for handlers first, so no event-args object is built when nobody listens.
            If (Not (Me.SendSimpleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSimpleSMSCompleted(Me, New SendSimpleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' Only the username and password are sent.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password})
            ' The result is unboxed as a Double. Any numeric formatting was already done by the
            ' XML deserializer, not here.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            ' No userState, so the completed event carries Nothing as its state.
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Reuses the cached GetCredit callback after the first call.
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' The credentials are the only payload; the callback and userState go to the base
            ' protocol for routing the completion.
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives GetCredit completion data from the base protocol.
        ''' </summary>
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetCreditCompletedEventArgs receives the raw array and exposes the Double result
                ' to handlers.
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkSMS(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' Sends one text to all numbers in the to array in a single request.
            Dim results() As Object = Me.Invoke("SendBulkSMS", New Object() {username, password, [to], from, text, isflash})
            ' The reply comes back as a string at index 0, not as a number.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' Forwards with Nothing as userState.
            Me.SendBulkSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' Lazy creation of the SendBulkSMS completion delegate.
            If (Me.SendBulkSMSOperationCompleted Is Nothing) Then
                Me.SendBulkSMSOperationCompleted = AddressOf Me.OnSendBulkSMSOperationCompleted
            End If
            ' The argument order matches the blocking SendBulkSMS exactly; any change to one must
            ' be mirrored in the other.
            Me.InvokeAsync("SendBulkSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendBulkSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the SendBulkSMS completion into the typed SendBulkSMSCompleted event.
        ''' </summary>
        Private Sub OnSendBulkSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to SendBulkSMSAsync is handed back here so handlers can
                ' match replies to requests.
                RaiseEvent SendBulkSMSCompleted(Me, New SendBulkSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkTextToVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkTextToVoice(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, ByVal text As String) As String
            ' Same shape as SendBulkSMS but without the isflash flag; the to array and text are
            ' sent positionally.
            Dim results() As Object = Me.Invoke("SendBulkTextToVoice", New Object() {username, password, [to], from, text})
            ' The string result at index 0 is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendBulkTextToVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String)
            ' Forwards with a Nothing userState.
            Me.SendBulkTextToVoiceAsync(username, password, [to], from, text, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkTextToVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal userState As Object)
            ' Creates the SendBulkTextToVoice callback on first use.
            If (Me.SendBulkTextToVoiceOperationCompleted Is Nothing) Then
                Me.SendBulkTextToVoiceOperationCompleted = AddressOf Me.OnSendBulkTextToVoiceOperationCompleted
            End If
            ' Five arguments, no flash flag, in the same order as the blocking call.
            Me.InvokeAsync("SendBulkTextToVoice", New Object() {username, password, [to], from, text}, Me.SendBulkTextToVoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised for SendBulkTextToVoice completions only; each operation has its own handler.
        ''' </summary>
        Private Sub OnSendBulkTextToVoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkTextToVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and state are copied into the
                ' operation-specific event arguments.
                RaiseEvent SendBulkTextToVoiceCompleted(Me, New SendBulkTextToVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendTextToVoiceStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendTextToVoiceStatus(ByVal username As String, ByVal password As String, ByVal recid As String) As String
            ' Takes a recid string along with the credentials and returns the status as a string.
            Dim results() As Object = Me.Invoke("GetSendTextToVoiceStatus", New Object() {username, password, recid})
            ' Index 0 holds the status string as the server returned it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSendTextToVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String)
            ' Forwards with a Nothing userState.
            Me.GetSendTextToVoiceStatusAsync(username, password, recid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSendTextToVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String, ByVal userState As Object)
            ' Lazily creates the callback for this status query.
            If (Me.GetSendTextToVoiceStatusOperationCompleted Is Nothing) Then
                Me.GetSendTextToVoiceStatusOperationCompleted = AddressOf Me.OnGetSendTextToVoiceStatusOperationCompleted
            End If
            ' Three arguments, in the same order as the blocking version.
            Me.InvokeAsync("GetSendTextToVoiceStatus", New Object() {username, password, recid}, Me.GetSendTextToVoiceStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion of the asynchronous text-to-voice status query arrives here.
        ''' </summary>
        Private Sub OnGetSendTextToVoiceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendTextToVoiceStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetSendTextToVoiceStatusCompletedEventArgs from the raw completion data.
                RaiseEvent GetSendTextToVoiceStatusCompleted(Me, New GetSendTextToVoiceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkVoice(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, ByVal recordid As String) As String
            ' Sends recordid, not text, together with the recipient array and sender.
            Dim results() As Object = Me.Invoke("SendBulkVoice", New Object() {username, password, [to], from, recordid})
            ' The string reply at index 0 is returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendBulkVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal recordid As String)
            ' Forwards with Nothing as userState.
            Me.SendBulkVoiceAsync(username, password, [to], from, recordid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal recordid As String, ByVal userState As Object)
            ' Creates the SendBulkVoice callback once and reuses it.
            If (Me.SendBulkVoiceOperationCompleted Is Nothing) Then
                Me.SendBulkVoiceOperationCompleted = AddressOf Me.OnSendBulkVoiceOperationCompleted
            End If
            ' The recordid is sent in the position that text takes in SendBulkTextToVoice.
            Me.InvokeAsync("SendBulkVoice", New Object() {username, password, [to], from, recordid}, Me.SendBulkVoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles SendBulkVoice completion.
        ''' </summary>
        Private Sub OnSendBulkVoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SendBulkVoiceCompleted with the raw results, so handlers read the string
                ' result through the event arguments.
                RaiseEvent SendBulkVoiceCompleted(Me, New SendBulkVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendVoiceStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendVoiceStatus(ByVal username As String, ByVal password As String, ByVal recid As String) As String
            ' Same parameters as GetSendTextToVoiceStatus but sent to the GetSendVoiceStatus
            ' operation.
            Dim results() As Object = Me.Invoke("GetSendVoiceStatus", New Object() {username, password, recid})
            ' Status comes back as a string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSendVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String)
            ' Forwards with a Nothing userState.
            Me.GetSendVoiceStatusAsync(username, password, recid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSendVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String, ByVal userState As Object)
            ' Lazy creation of the GetSendVoiceStatus completion delegate.
            If (Me.GetSendVoiceStatusOperationCompleted Is Nothing) Then
                Me.GetSendVoiceStatusOperationCompleted = AddressOf Me.OnGetSendVoiceStatusOperationCompleted
            End If
            ' Starts the status query without blocking the caller.
            Me.InvokeAsync("GetSendVoiceStatus", New Object() {username, password, recid}, Me.GetSendVoiceStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the GetSendVoiceStatus completion to its event.
        ''' </summary>
        Private Sub OnGetSendVoiceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendVoiceStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through for the handler to inspect.
                RaiseEvent GetSendVoiceStatusCompleted(Me, New GetSendVoiceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Authentication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authentication(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> String()
            ' Sends only the credentials. The response is a string array, whose items are declared
            ' non-nullable in the XML mapping on the return type.
            Dim results() As Object = Me.Invoke("Authentication", New Object() {username, password})
            ' The array at index 0 is cast to String(). A missing array in the response yields
            ' Nothing rather than an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AuthenticationAsync(ByVal username As String, ByVal password As String)
            ' Forwards with a Nothing userState.
            Me.AuthenticationAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AuthenticationAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' The Authentication callback is built on the first asynchronous call.
            If (Me.AuthenticationOperationCompleted Is Nothing) Then
                Me.AuthenticationOperationCompleted = AddressOf Me.OnAuthenticationOperationCompleted
            End If
            ' Credentials are the only payload of this request.
            Me.InvokeAsync("Authentication", New Object() {username, password}, Me.AuthenticationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the asynchronous Authentication reply.
        ''' </summary>
        Private Sub OnAuthenticationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthenticationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AuthenticationCompletedEventArgs receives the whole results array, whose first
                ' item is the string array.
                RaiseEvent AuthenticationCompleted(Me, New AuthenticationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPacketCountNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPacketCountNumber(ByVal username As String, ByVal password As String, ByVal shortcode As String) As String
            ' Sends a shortcode together with the credentials; the count comes back as a string,
            ' not an Integer.
            Dim results() As Object = Me.Invoke("GetPacketCountNumber", New Object() {username, password, shortcode})
            ' The string at index 0 is returned unparsed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPacketCountNumberAsync(ByVal username As String, ByVal password As String, ByVal shortcode As String)
            ' Forwards with Nothing as userState.
            Me.GetPacketCountNumberAsync(username, password, shortcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPacketCountNumberAsync(ByVal username As String, ByVal password As String, ByVal shortcode As String, ByVal userState As Object)
            ' Creates the GetPacketCountNumber callback once.
            If (Me.GetPacketCountNumberOperationCompleted Is Nothing) Then
                Me.GetPacketCountNumberOperationCompleted = AddressOf Me.OnGetPacketCountNumberOperationCompleted
            End If
            ' Three positional arguments, matching the blocking call.
            Me.InvokeAsync("GetPacketCountNumber", New Object() {username, password, shortcode}, Me.GetPacketCountNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetPacketCountNumber.
        ''' </summary>
        Private Sub OnGetPacketCountNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPacketCountNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed completed event with the raw completion data.
                RaiseEvent GetPacketCountNumberCompleted(Me, New GetPacketCountNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllShortNumbers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllShortNumbers(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> String()
            ' Returns a string array; like Authentication, its items are declared non-nullable.
            Dim results() As Object = Me.Invoke("GetAllShortNumbers", New Object() {username, password})
            ' The cast expects a String() at index 0; Nothing passes through the cast unchanged.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllShortNumbersAsync(ByVal username As String, ByVal password As String)
            ' Forwards with a Nothing userState.
            Me.GetAllShortNumbersAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllShortNumbersAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Lazily creates the GetAllShortNumbers callback.
            If (Me.GetAllShortNumbersOperationCompleted Is Nothing) Then
                Me.GetAllShortNumbersOperationCompleted = AddressOf Me.OnGetAllShortNumbersOperationCompleted
            End If
            ' Only the credentials are sent.
            Me.InvokeAsync("GetAllShortNumbers", New Object() {username, password}, Me.GetAllShortNumbersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the asynchronous GetAllShortNumbers reply.
        ''' </summary>
        Private Sub OnGetAllShortNumbersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllShortNumbersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the string array through GetAllShortNumbersCompletedEventArgs.
                RaiseEvent GetAllShortNumbersCompleted(Me, New GetAllShortNumbersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryBulkSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeliveryBulkSMS(ByVal username As String, ByVal password As String, ByVal returnId As String) As String
            ' Sends a returnId with the credentials; the delivery information comes back as one
            ' string.
            Dim results() As Object = Me.Invoke("DeliveryBulkSMS", New Object() {username, password, returnId})
            ' Index 0 holds the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeliveryBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal returnId As String)
            ' Forwards with a Nothing userState.
            Me.DeliveryBulkSMSAsync(username, password, returnId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeliveryBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal returnId As String, ByVal userState As Object)
            ' The DeliveryBulkSMS callback is created once per proxy instance.
            If (Me.DeliveryBulkSMSOperationCompleted Is Nothing) Then
                Me.DeliveryBulkSMSOperationCompleted = AddressOf Me.OnDeliveryBulkSMSOperationCompleted
            End If
            ' Three arguments in the same order as the blocking version.
            Me.InvokeAsync("DeliveryBulkSMS", New Object() {username, password, returnId}, Me.DeliveryBulkSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles DeliveryBulkSMS completion.
        ''' </summary>
        Private Sub OnDeliveryBulkSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeliveryBulkSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and state to the typed event.
                RaiseEvent DeliveryBulkSMSCompleted(Me, New DeliveryBulkSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal recId As String) As String
            ' The request carries only recId, with no username or password, unlike every other
            ' operation here.
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {recId})
            ' Returns the string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDeliveryAsync(ByVal recId As String)
            ' Forwards with Nothing as userState.
            Me.GetDeliveryAsync(recId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDeliveryAsync(ByVal recId As String, ByVal userState As Object)
            ' Lazily creates the GetDelivery callback.
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            ' A one-element argument array, matching the single remote parameter.
            Me.InvokeAsync("GetDelivery", New Object() {recId}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the asynchronous GetDelivery reply.
        ''' </summary>
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetDeliveryCompletedEventArgs for any handlers.
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            ' isRead is sent as a Boolean filter, and the count comes back as an Integer.
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, password, isRead})
            ' Unboxes the Integer at index 0; a missing value fails here instead of yielding zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            ' Forwards with a Nothing userState.
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            ' The GetInboxCount callback is built on first use.
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' Three arguments, matching the blocking call's order.
            Me.InvokeAsync("GetInboxCount", New Object() {username, password, isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles GetInboxCount completion.
        ''' </summary>
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result reaches handlers through GetInboxCountCompletedEventArgs.
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount2(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String) As <System.Xml.Serialization.XmlElementAttribute("GetInboxCountResult2")> String
            ' Adds a from filter to GetInboxCount and returns a string. The XmlElement attribute
            ' makes the deserializer read the result from an element named GetInboxCountResult2
            ' rather than the default result name.
            Dim results() As Object = Me.Invoke("GetInboxCount2", New Object() {username, password, isRead, from})
            ' The string read from that renamed element is at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxCount2Async(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String)
            ' Forwards with Nothing as userState.
            Me.GetInboxCount2Async(username, password, isRead, from, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxCount2Async(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String, ByVal userState As Object)
            ' Lazily creates the GetInboxCount2 callback, separate from GetInboxCount's.
            If (Me.GetInboxCount2OperationCompleted Is Nothing) Then
                Me.GetInboxCount2OperationCompleted = AddressOf Me.OnGetInboxCount2OperationCompleted
            End If
            ' Four positional arguments; from comes last, as in the blocking call.
            Me.InvokeAsync("GetInboxCount2", New Object() {username, password, isRead, from}, Me.GetInboxCount2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles GetInboxCount2 completion.
        ''' </summary>
        Private Sub OnGetInboxCount2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCount2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with GetInboxCount2CompletedEventArgs, a different type from
                ' GetInboxCount's.
                RaiseEvent GetInboxCount2Completed(Me, New GetInboxCount2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetExpireDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpireDate(ByVal username As String, ByVal password As String) As String
            ' Only the credentials are sent; the expiry is returned as a string, not parsed into a
            ' date.
            Dim results() As Object = Me.Invoke("GetExpireDate", New Object() {username, password})
            ' The string at index 0 is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String)
            ' Forwards with a Nothing userState.
            Me.GetExpireDateAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' The GetExpireDate callback is created once.
            If (Me.GetExpireDateOperationCompleted Is Nothing) Then
                Me.GetExpireDateOperationCompleted = AddressOf Me.OnGetExpireDateOperationCompleted
            End If
            ' The credentials are the whole request payload.
            Me.InvokeAsync("GetExpireDate", New Object() {username, password}, Me.GetExpireDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the asynchronous GetExpireDate reply.
        ''' </summary>
        Private Sub OnGetExpireDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetExpireDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in GetExpireDateCompletedEventArgs.
                RaiseEvent GetExpireDateCompleted(Me, New GetExpireDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> MessagesBL()
            ' location, index and count travel as Integers alongside a from filter. The reply is
            ' deserialized into a MessagesBL array, and the class-level XmlInclude lets BaseBL
            ' types be recognised inside it.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, location, from, index, count})
            ' Casts index 0 to MessagesBL(); an absent array comes back as Nothing.
            Return CType(results(0),MessagesBL())
        End Function
        
        '''<remarks/>
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            ' Forwards with Nothing as userState.
            Me.getMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            ' Lazily creates the getMessages callback, keeping the remote operation's lower-case
            ' spelling.
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            ' Six arguments in the same order as the blocking getMessages.
            Me.InvokeAsync("getMessages", New Object() {username, password, location, from, index, count}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the asynchronous getMessages reply.
        ''' </summary>
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the MessagesBL array from getMessagesCompletedEventArgs.
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base protocol's CancelAsync is protected, so this shadow makes it public. The
            ' base looks up the pending call started with the same userState, and that call's
            ' completed event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the automatic credential rule used by
        ''' the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the empty-string constant means no endpoint, which counts as not local
            ' and avoids parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here means an unset URL never triggers automatic default
                ' credentials.
                Return false
            End If
            ' Requires an absolute URI; a relative or malformed string makes this constructor
            ' throw to the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only for a localhost host on port 1024 or above.
                Return true
            End If
            ' Every other host or port is treated as not local.
            Return false
        End Function
    End Class
    
End Namespace
