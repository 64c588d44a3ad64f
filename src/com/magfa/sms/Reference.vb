Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.magfa.sms
    
    ''' <summary>
    ''' Client proxy for the gateway's RPC-style SOAP queue service. Every operation has a blocking
    ''' form and an Async form that reports through a matching Completed event. The SoapInclude lets
    ''' the serializer recognise CustomerReturnIncomingFormat items inside the Object() arrays that
    ''' the message-reading calls return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TSOAPSoapBinding", [Namespace]:="http://magfa.com/soap/SOAPSmsQueue"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(CustomerReturnIncomingFormat))>  _
    Public Class SoapSmsQueuableImplementationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback delegate is created on the first Async call and reused for later calls of
        ''' the same operation.
        ''' </summary>
        Private enqueueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until getRealMessageStatusesAsync first runs. From then on it holds a
        ''' delegate to OngetRealMessageStatusesOperationCompleted for the rest of the instance's
        ''' life. The other callback fields below follow the same rule, each for its own operation.
        ''' </summary>
        Private getRealMessageStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like every callback field here, it is written only by its own Async method and read only
        ''' when passed to InvokeAsync. No other member depends on its value.
        ''' </summary>
        Private getAllMessagesWithNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessagesWithNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessageIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAllMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private enqueueWithGatewayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessageStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials came from the constructor's local-host rule. Any
        ''' write through UseDefaultCredentials sets it true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. Changing the service address there needs
        ''' no code change.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the protocol object exists before the Url and
            ' credential settings below are applied to it.
            MyBase.New
            ' This assignment goes through the shadowing Url setter of this class, not the base
            ' property. The address is read from application settings only here. Changing the
            ' setting later does not move an instance that already exists.
            Me.Url = My.MySettings.Default.SMS_SERVICE_com_magfa_sms_SoapSmsQueuableImplementationService
            ' A local endpoint gets default credentials. The flag is left false so the Url setter
            ' may still withdraw them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' For example, a settings URL with host localhost and port 8080 takes this branch.
                ' A URL with host localhost and no port uses the default port 80, so it falls to
                ' the Else branch and gets no default credentials.
                Me.UseDefaultCredentials = true
                ' This must follow the line above, because assigning UseDefaultCredentials through
                ' the shadowing property sets the flag to true.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is set true, so the Url setter never changes
                ' credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol or
        ''' WebClientProtocol sets the base Url directly and skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value, so an address set through a base-class reference shows
                ' here as well.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url must be read before the assignment below, because the test compares
                ' the old address with the new one. Default credentials are turned off only when
                ' all three hold: moving from a local endpoint to a non-local one, and the caller
                ' never set UseDefaultCredentials. This keeps credentials that were switched on
                ' for the local host from being sent on to another host.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the explicit flag stays false. A
                    ' later move back to a local URL does not turn credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso stops at the first false test. The new value is therefore parsed by
                ' IsLocalFileSystemWebService only when the old address was local and the flag is
                ' false. In every other case it is stored without being parsed here.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, like Url. Setting it through a base-class reference does not set the explicit
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, so a write made through a base-class reference shows
                ' here, even though that write left the explicit flag unchanged.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base write comes before the flag, and the flag is set for any value, false
                ' included. Turning credentials off by hand therefore also stops the Url setter
                ' from changing them.
                MyBase.UseDefaultCredentials = value
                ' Once the caller chooses a value, later Url changes never override it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnenqueueOperationCompleted once an enqueueAsync call ends. A handler should
        ''' test e.Error and e.Cancelled first, because e.Result throws in either case.
        ''' </summary>
        Public Event enqueueCompleted As enqueueCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetRealMessageStatusesOperationCompleted. e.Result is the Integer() that
        ''' getRealMessageStatuses would have returned.
        ''' </summary>
        Public Event getRealMessageStatusesCompleted As getRealMessageStatusesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a getAllMessagesWithNumberAsync call ends. e.Result is an Object() whose
        ''' items need casting, just as with the blocking call.
        ''' </summary>
        Public Event getAllMessagesWithNumberCompleted As getAllMessagesWithNumberCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a getMessagesWithNumberAsync call ends, with an Object() result.
        ''' </summary>
        Public Event getMessagesWithNumberCompleted As getMessagesWithNumberCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is a Long, and it reads 0 when the response carried no value.
        ''' </summary>
        Public Event getMessageIdCompleted As getMessageIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a getAllMessagesAsync call ends, with an Object() result.
        ''' </summary>
        Public Event getAllMessagesCompleted As getAllMessagesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a getMessagesAsync call ends, with an Object() result.
        ''' </summary>
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is a Long(), and it is Nothing when no array came back.
        ''' </summary>
        Public Event enqueueWithGatewayCompleted As enqueueWithGatewayCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is a Single, with the same precision limits as getCredit.
        ''' </summary>
        Public Event getCreditCompleted As getCreditCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is an Integer(), and it is Nothing when no array came back.
        ''' </summary>
        Public Event getMessageStatusesCompleted As getMessageStatusesCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is an Integer, and it reads 0 when the response carried no value.
        ''' </summary>
        Public Event getMessageStatusCompleted As getMessageStatusCompletedEventHandler
        
        ''' <summary>
        ''' The string passed to Invoke must equal this method's name, because the base class looks
        ''' up the SOAP metadata by that name. Renaming the function without changing the string
        ''' makes the call fail, and renaming both changes the request element sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function enqueue(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long) As <System.Xml.Serialization.SoapElementAttribute("enqueueReturn")> Long()
            ' Results(0) holds the single return value.
            Dim results() As Object = Me.Invoke("enqueue", New Object() {domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds})
            ' A missing return converts to Nothing, not an empty array, so callers must test for
            ' Nothing before reading Length.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' This overload passes userState Nothing. Use the overload that takes a state object when
        ''' completions must be told apart or cancelled one by one.
        ''' </summary>
        Public Overloads Sub enqueueAsync(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long)
            ' Forwards to the overload below with userState Nothing. Both overloads therefore
            ' share one callback field and one completion path.
            Me.enqueueAsync(domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync returns at once. The base class creates an AsyncOperation for this call, so
        ''' the callback and the enqueueCompleted event later run on the synchronization context
        ''' that was current here. In a forms application that started the call, that is the UI
        ''' thread.
        ''' </summary>
        Public Overloads Sub enqueueAsync(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            ' Tested on every call, so the delegate object is created only once per instance.
            If (Me.enqueueOperationCompleted Is Nothing) Then
                Me.enqueueOperationCompleted = AddressOf Me.OnenqueueOperationCompleted
            End If
            ' Arrays are passed as given and not checked on the client. Parallel arrays of
            ' different lengths, or Nothing entries, reach the server unchanged.
            Me.InvokeAsync("enqueue", New Object() {domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds}, Me.enqueueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes, whether it succeeded, failed or was cancelled. The
        ''' error and cancelled flag travel in the event args, so a handler must check them before
        ''' using the result.
        ''' </summary>
        Private Sub OnenqueueOperationCompleted(ByVal arg As Object)
            ' EnqueueCompletedEvent is the hidden backing field Visual Basic declares for the
            ' event. With no subscriber nothing is raised, and the result or error of the call is
            ' dropped without notice.
            If (Not (Me.enqueueCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that the base class passes to the callback
                ' registered in InvokeAsync. When the call succeeded, its Results array carries
                ' the return value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on without being read. The typed Result property reads index 0
                ' only after checking Error and Cancelled, so a failed call throws nothing here
                ' and throws only when a handler reads Result.
                RaiseEvent enqueueCompleted(Me, New enqueueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The empty first argument is the SOAPAction value sent with the request. The two
        ''' namespaces qualify the RPC request and response wrapper elements, and they must agree
        ''' with the service description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getRealMessageStatuses(ByVal messagesId() As Long) As <System.Xml.Serialization.SoapElementAttribute("getRealMessageStatusesReturn")> Integer()
            ' The whole Long() is sent as one SOAP-encoded array argument. It goes as given, with
            ' no client check for Nothing, an empty array or repeated ids.
            Dim results() As Object = Me.Invoke("getRealMessageStatuses", New Object() {messagesId})
            ' The result comes back as Integer(), one entry per returned status. The array is
            ' Nothing if the server sends none.
            Return CType(results(0),Integer())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, the same way enqueueAsync does, so both overloads share
        ''' one callback.
        ''' </summary>
        Public Overloads Sub getRealMessageStatusesAsync(ByVal messagesId() As Long)
            Me.getRealMessageStatusesAsync(messagesId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns without waiting. The result arrives only through
        ''' getRealMessageStatusesCompleted.
        ''' </summary>
        Public Overloads Sub getRealMessageStatusesAsync(ByVal messagesId() As Long, ByVal userState As Object)
            If (Me.getRealMessageStatusesOperationCompleted Is Nothing) Then
                Me.getRealMessageStatusesOperationCompleted = AddressOf Me.OngetRealMessageStatusesOperationCompleted
            End If
            ' Invoke and InvokeAsync match values to parameters by position. The order in this
            ' array must therefore follow the parameter order of getRealMessageStatuses.
            Me.InvokeAsync("getRealMessageStatuses", New Object() {messagesId}, Me.getRealMessageStatusesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Has the same shape as OnenqueueOperationCompleted: without a subscriber, nothing is
        ''' raised and the outcome is lost.
        ''' </summary>
        Private Sub OngetRealMessageStatusesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getRealMessageStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged. A handler can therefore
                ' match this completion to the call that started it by its state object.
                RaiseEvent getRealMessageStatusesCompleted(Me, New getRealMessageStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getAllMessagesWithNumber and getMessagesWithNumber take the same parameters and return
        ''' the same type. Only the operation name string tells them apart, so swapping those
        ''' strings would send the other request with no compile error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getAllMessagesWithNumber(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String) As <System.Xml.Serialization.SoapElementAttribute("getAllMessagesWithNumberReturn")> Object()
            ' numberOfMessages is boxed and sent as given, so the client does not reject zero or a
            ' negative count. destNumber may also be Nothing when it reaches the request.
            Dim results() As Object = Me.Invoke("getAllMessagesWithNumber", New Object() {domain, numberOfMessages, destNumber})
            ' The elements may be CustomerReturnIncomingFormat instances, as registered on the
            ' class, so callers must cast each item.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getAllMessagesWithNumberAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String)
            Me.getAllMessagesWithNumberAsync(domain, numberOfMessages, destNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any result reaches the caller only through getAllMessagesWithNumberCompleted, because
        ''' this method returns nothing.
        ''' </summary>
        Public Overloads Sub getAllMessagesWithNumberAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String, ByVal userState As Object)
            If (Me.getAllMessagesWithNumberOperationCompleted Is Nothing) Then
                Me.getAllMessagesWithNumberOperationCompleted = AddressOf Me.OngetAllMessagesWithNumberOperationCompleted
            End If
            ' The three values go in the same order as in the blocking call. Reordering them here
            ' alone would send mismatched arguments.
            Me.InvokeAsync("getAllMessagesWithNumber", New Object() {domain, numberOfMessages, destNumber}, Me.getAllMessagesWithNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetAllMessagesWithNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAllMessagesWithNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on these args yields the same Object() as the blocking call, and its
                ' items must be cast one by one.
                RaiseEvent getAllMessagesWithNumberCompleted(Me, New getAllMessagesWithNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same action and namespaces as the other operations. The response element it
        ''' reads is getMessagesWithNumberReturn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getMessagesWithNumber(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String) As <System.Xml.Serialization.SoapElementAttribute("getMessagesWithNumberReturn")> Object()
            ' Sends the same three values as getAllMessagesWithNumber, under its own operation
            ' name.
            Dim results() As Object = Me.Invoke("getMessagesWithNumber", New Object() {domain, numberOfMessages, destNumber})
            ' Returns Nothing when no array comes back. Callers should test for Nothing before
            ' looping and cast each item, which may be a CustomerReturnIncomingFormat.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessagesWithNumberAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String)
            Me.getMessagesWithNumberAsync(domain, numberOfMessages, destNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives through getMessagesWithNumberCompleted.
        ''' </summary>
        Public Overloads Sub getMessagesWithNumberAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal destNumber As String, ByVal userState As Object)
            If (Me.getMessagesWithNumberOperationCompleted Is Nothing) Then
                Me.getMessagesWithNumberOperationCompleted = AddressOf Me.OngetMessagesWithNumberOperationCompleted
            End If
            ' The argument order must match the blocking getMessagesWithNumber.
            Me.InvokeAsync("getMessagesWithNumber", New Object() {domain, numberOfMessages, destNumber}, Me.getMessagesWithNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetMessagesWithNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesWithNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The state object given to the async call returns here as UserState.
                RaiseEvent getMessagesWithNumberCompleted(Me, New getMessagesWithNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single checkingMessageId, not an array, and returns one Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getMessageId(ByVal domain As String, ByVal checkingMessageId As Long) As <System.Xml.Serialization.SoapElementAttribute("getMessageIdReturn")> Long
            ' checkingMessageId is boxed as a Long and sent unchanged, together with domain.
            Dim results() As Object = Me.Invoke("getMessageId", New Object() {domain, checkingMessageId})
            ' A missing return converts to 0. Callers cannot tell that from a real id of 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessageIdAsync(ByVal domain As String, ByVal checkingMessageId As Long)
            Me.getMessageIdAsync(domain, checkingMessageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the Long arrives through getMessageIdCompleted.
        ''' </summary>
        Public Overloads Sub getMessageIdAsync(ByVal domain As String, ByVal checkingMessageId As Long, ByVal userState As Object)
            If (Me.getMessageIdOperationCompleted Is Nothing) Then
                Me.getMessageIdOperationCompleted = AddressOf Me.OngetMessageIdOperationCompleted
            End If
            ' The argument order must match the blocking getMessageId.
            Me.InvokeAsync("getMessageId", New Object() {domain, checkingMessageId}, Me.getMessageIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetMessageIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessageIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler's e.Result gives the same 0 for a missing value as the blocking
                ' call.
                RaiseEvent getMessageIdCompleted(Me, New getMessageIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getAllMessages and getMessages take only domain and a count and return Object(). Unlike
        ''' the WithNumber operations, they send no destNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getAllMessages(ByVal domain As String, ByVal numberOfMessages As Integer) As <System.Xml.Serialization.SoapElementAttribute("getAllMessagesReturn")> Object()
            ' numberOfMessages is sent as given, with no range check on the client.
            Dim results() As Object = Me.Invoke("getAllMessages", New Object() {domain, numberOfMessages})
            ' Returns Nothing when no array comes back, and the items need casting, just as with
            ' the WithNumber calls.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getAllMessagesAsync(ByVal domain As String, ByVal numberOfMessages As Integer)
            Me.getAllMessagesAsync(domain, numberOfMessages, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives through getAllMessagesCompleted.
        ''' </summary>
        Public Overloads Sub getAllMessagesAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal userState As Object)
            If (Me.getAllMessagesOperationCompleted Is Nothing) Then
                Me.getAllMessagesOperationCompleted = AddressOf Me.OngetAllMessagesOperationCompleted
            End If
            ' The argument order must match the blocking getAllMessages.
            Me.InvokeAsync("getAllMessages", New Object() {domain, numberOfMessages}, Me.getAllMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetAllMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAllMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the Object() through e.Result after checking Error and
                ' Cancelled.
                RaiseEvent getAllMessagesCompleted(Me, New getAllMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same parameters and return type as getAllMessages, so only the operation name
        ''' string selects between them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getMessages(ByVal domain As String, ByVal numberOfMessages As Integer) As <System.Xml.Serialization.SoapElementAttribute("getMessagesReturn")> Object()
            ' Sends domain and the count under the getMessages name.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {domain, numberOfMessages})
            ' Returns Nothing when no array comes back. Items may be CustomerReturnIncomingFormat
            ' instances.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessagesAsync(ByVal domain As String, ByVal numberOfMessages As Integer)
            Me.getMessagesAsync(domain, numberOfMessages, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives through getMessagesCompleted.
        ''' </summary>
        Public Overloads Sub getMessagesAsync(ByVal domain As String, ByVal numberOfMessages As Integer, ByVal userState As Object)
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            ' The argument order must match the blocking getMessages.
            Me.InvokeAsync("getMessages", New Object() {domain, numberOfMessages}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The state object given to the async call returns here as UserState.
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parallel arrays as enqueue, plus the gateway name, which is sent
        ''' unchecked. Nothing here picks a default when it is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function enqueueWithGateway(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long, ByVal gateway As String) As <System.Xml.Serialization.SoapElementAttribute("enqueueWithGatewayReturn")> Long()
            ' The operation name string must match the method name, as with enqueue.
            Dim results() As Object = Me.Invoke("enqueueWithGateway", New Object() {domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds, gateway})
            ' As with enqueue, Nothing converts to a Nothing array, not to an empty one.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, placed after gateway.
        ''' </summary>
        Public Overloads Sub enqueueWithGatewayAsync(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long, ByVal gateway As String)
            Me.enqueueWithGatewayAsync(domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds, gateway, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the Long() arrives through enqueueWithGatewayCompleted.
        ''' </summary>
        Public Overloads Sub enqueueWithGatewayAsync(ByVal domain As String, ByVal messageBodies() As String, ByVal recipientNumbers() As String, ByVal senderNumbers() As String, ByVal encodings() As Integer, ByVal udhs() As String, ByVal messageClasses() As Integer, ByVal priorities() As Integer, ByVal checkingMessageIds() As Long, ByVal gateway As String, ByVal userState As Object)
            If (Me.enqueueWithGatewayOperationCompleted Is Nothing) Then
                Me.enqueueWithGatewayOperationCompleted = AddressOf Me.OnenqueueWithGatewayOperationCompleted
            End If
            ' gateway is the tenth value, after checkingMessageIds, in the same order as the
            ' blocking call.
            Me.InvokeAsync("enqueueWithGateway", New Object() {domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, messageClasses, priorities, checkingMessageIds, gateway}, Me.enqueueWithGatewayOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OnenqueueWithGatewayOperationCompleted(ByVal arg As Object)
            If (Not (Me.enqueueWithGatewayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' e.Result converts as the blocking call does, so it is Nothing when no array came
                ' back.
                RaiseEvent enqueueWithGatewayCompleted(Me, New enqueueWithGatewayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The balance is returned as Single, which has about 7 significant digits. A balance of
        ''' 123456789 reads back as 123456792.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getCredit(ByVal domain As String) As <System.Xml.Serialization.SoapElementAttribute("getCreditReturn")> Single
            ' domain is the only value sent.
            Dim results() As Object = Me.Invoke("getCredit", New Object() {domain})
            ' With Option Strict Off, a missing return converts to 0 rather than throwing. A zero
            ' credit can therefore mean either no credit or no value.
            Return CType(results(0),Single)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getCreditAsync(ByVal domain As String)
            Me.getCreditAsync(domain, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the balance arrives through getCreditCompleted.
        ''' </summary>
        Public Overloads Sub getCreditAsync(ByVal domain As String, ByVal userState As Object)
            If (Me.getCreditOperationCompleted Is Nothing) Then
                Me.getCreditOperationCompleted = AddressOf Me.OngetCreditOperationCompleted
            End If
            ' The single-element argument array matches the blocking getCredit.
            Me.InvokeAsync("getCredit", New Object() {domain}, Me.getCreditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' e.Result converts to Single with the same precision limits and the same 0 for a
                ' missing value as getCredit.
                RaiseEvent getCreditCompleted(Me, New getCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes and returns the same types as getRealMessageStatuses. Only the operation name and
        ''' the response element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getMessageStatuses(ByVal messagesId() As Long) As <System.Xml.Serialization.SoapElementAttribute("getMessageStatusesReturn")> Integer()
            ' The whole id array is sent as one argument, with no client check.
            Dim results() As Object = Me.Invoke("getMessageStatuses", New Object() {messagesId})
            ' Returns Nothing when the response carries no array.
            Return CType(results(0),Integer())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessageStatusesAsync(ByVal messagesId() As Long)
            Me.getMessageStatusesAsync(messagesId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the Integer() arrives through getMessageStatusesCompleted.
        ''' </summary>
        Public Overloads Sub getMessageStatusesAsync(ByVal messagesId() As Long, ByVal userState As Object)
            If (Me.getMessageStatusesOperationCompleted Is Nothing) Then
                Me.getMessageStatusesOperationCompleted = AddressOf Me.OngetMessageStatusesOperationCompleted
            End If
            ' The single-element argument array matches the blocking call.
            Me.InvokeAsync("getMessageStatuses", New Object() {messagesId}, Me.getMessageStatusesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetMessageStatusesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessageStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The state object given to the async call returns here as UserState.
                RaiseEvent getMessageStatusesCompleted(Me, New getMessageStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Long id and returns one Integer, where getMessageStatuses takes an array and
        ''' returns an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://magfa.com/soap/SOAPSmsQueue", ResponseNamespace:="http://magfa.com/soap/SOAPSmsQueue")>  _
        Public Function getMessageStatus(ByVal messageId As Long) As <System.Xml.Serialization.SoapElementAttribute("getMessageStatusReturn")> Integer
            ' messageId is boxed as a Long and sent alone.
            Dim results() As Object = Me.Invoke("getMessageStatus", New Object() {messageId})
            ' A missing return converts to 0, which looks the same as a status code of 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessageStatusAsync(ByVal messageId As Long)
            Me.getMessageStatusAsync(messageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the Integer arrives through getMessageStatusCompleted.
        ''' </summary>
        Public Overloads Sub getMessageStatusAsync(ByVal messageId As Long, ByVal userState As Object)
            If (Me.getMessageStatusOperationCompleted Is Nothing) Then
                Me.getMessageStatusOperationCompleted = AddressOf Me.OngetMessageStatusOperationCompleted
            End If
            ' The single-element argument array matches the blocking call.
            Me.InvokeAsync("getMessageStatus", New Object() {messageId}, Me.getMessageStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OngetMessageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler's e.Result gives the same 0 for a missing value as the blocking
                ' call.
                RaiseEvent getMessageStatusCompleted(Me, New getMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this userState. Cancellation is reported
        ''' through that operation's Completed event with Cancelled set to true.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' HttpWebClientProtocol declares CancelAsync as protected, so this Shadows sub is what
            ' makes it callable from outside the proxy. A userState that matches no pending call
            ' does nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for a URL whose host is "localhost" (case-insensitive) on port 1024 or higher.
        ''' The constructor and the Url setter use this test to decide whether default credentials
        ''' should be on.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns false before parsing, because a null string cannot be turned into a
            ' Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException on a relative or malformed address, so a bad
            ' URL fails here, in the constructor or the Url setter, before any call is made.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other parsed URL returns false here, remote hosts included.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' One incoming message as the message-reading calls return it, inside a SOAP-encoded array.
    ''' The SoapInclude on the service class registers it for those Object() results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://magfa.com/soap/SOAPSmsQueue")>  _
    Public Class CustomerReturnIncomingFormat
        
        ''' <summary>
        ''' Filled by the serializer through the body property. An element missing from the response
        ''' leaves it Nothing.
        ''' </summary>
        Private bodyField As String
        
        ''' <summary>
        ''' Filled through senderNumber, and stays Nothing when the response lacks that element.
        ''' </summary>
        Private senderNumberField As String
        
        ''' <summary>
        ''' Filled through recipientNumber, and stays Nothing when the response lacks that element.
        ''' </summary>
        Private recipientNumberField As String
        
        ''' <summary>
        ''' errorResult is kept as plain text. Nothing in this class parses it or acts on it.
        ''' </summary>
        Private errorResultField As String
        
        ''' <summary>
        ''' Under SOAP encoding, the property name is the element name read from the response.
        ''' Renaming body, or any property here, stops that value from being filled.
        ''' </summary>
        Public Property body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds plain text, with no format check.
        ''' </summary>
        Public Property senderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds plain text, with no format check.
        ''' </summary>
        Public Property recipientNumber() As String
            Get
                Return Me.recipientNumberField
            End Get
            Set
                Me.recipientNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds whatever text the response carries, unchanged.
        ''' </summary>
        Public Property errorResult() As String
            Get
                Return Me.errorResultField
            End Get
            Set
                Me.errorResultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every enqueueCompleted handler must match this signature. sender is the proxy instance that
    ''' raised the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub enqueueCompletedEventHandler(ByVal sender As Object, ByVal e As enqueueCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of one enqueueAsync call. Error, Cancelled and UserState come from the
    ''' base AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class enqueueCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the full results array from the base class by reference. Only index 0 is ever
        ''' read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args. exception and cancelled go to
        ''' the base class, which acts on them in RaiseExceptionIfNecessary.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read it inside a Completed handler, and only after checking Error and Cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As Long()
            Get
                ' Throws a TargetInvocationException that wraps Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. The line below therefore runs
                ' only after a successful call, when results is filled.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the response had no array, as the blocking enqueue does.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getRealMessageStatusesCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getRealMessageStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getRealMessageStatusesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getRealMessageStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the base results array by reference. Only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws before reading results if the call failed or was cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the response had no array.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getAllMessagesWithNumberCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getAllMessagesWithNumberCompletedEventHandler(ByVal sender As Object, ByVal e As getAllMessagesWithNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAllMessagesWithNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws before reading results if the call failed or was cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The items may be CustomerReturnIncomingFormat instances and need casting one by
                ' one.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getMessagesWithNumberCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getMessagesWithNumberCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesWithNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessagesWithNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when no array came back. Otherwise the items need casting.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getMessageIdCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getMessageIdCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageIdCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessageIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing value converts to 0, so it looks the same as an id of 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getAllMessagesCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getAllMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getAllMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAllMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when no array came back. Otherwise the items need casting.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getMessagesCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when no array came back. Otherwise the items need casting.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every enqueueWithGatewayCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub enqueueWithGatewayCompletedEventHandler(ByVal sender As Object, ByVal e As enqueueWithGatewayCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class enqueueWithGatewayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the response had no array, as the blocking
                ' enqueueWithGateway does.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getCreditCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getCreditCompletedEventHandler(ByVal sender As Object, ByVal e As getCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing value converts to 0, and large balances lose digits as a Single, as in
                ' getCredit.
                Return CType(Me.results(0),Single)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getMessageStatusesCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getMessageStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStatusesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessageStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the response had no array.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Every getMessageStatusCompleted handler must match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing value converts to 0, so it looks the same as a status code of 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
