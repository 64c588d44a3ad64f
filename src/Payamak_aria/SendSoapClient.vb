Namespace Payamak_aria
    
    ''' <summary>
    ''' Typed SOAP client for the SendSoap contract. Each operation is offered in up to four forms:
    ''' the request/response message method required by the interface, a flattened method taking
    ''' plain parameters, a Begin/End pair, and an Async method that reports through a Completed
    ''' event. Credentials travel in the body of each request that takes them, and the client keeps
    ''' no session between calls. When finished with an instance, Close it, or Abort it if it has
    ''' faulted, because Close on a faulted client throws.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SendSoapClient
        Inherits System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap)
        Implements SMS_SERVICE.Payamak_aria.SendSoap
        
        ''' <summary>
        ''' Delegate caches for the event-based asynchronous pattern, one Begin, End and completion
        ''' triple per operation. Each field stays Nothing until the first call of the matching
        ''' Async method.
        ''' </summary>
        Private onBeginSendSimpleSMSDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Wraps OnEndSendSimpleSMS as an EndOperationDelegate. ClientBase calls it once the
        ''' channel signals that the call is done. The Object array it returns becomes Results on
        ''' the completed event args, and an exception it throws becomes Error in their place.
        ''' </summary>
        Private onEndSendSimpleSMSDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' The completion step is a SendOrPostCallback rather than a plain method delegate because
        ''' ClientBase hands it to the AsyncOperation created for the call. That operation posts it
        ''' through the captured SynchronizationContext, with the InvokeAsyncCompletedEventArgs as
        ''' its state argument.
        ''' </summary>
        Private onSendSimpleSMSCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SendSimpleSMS2 triple works like the SendSimpleSMS one. Its end delegate yields a
        ''' one-element Results holding a single String instead of an ArrayOfString.
        ''' </summary>
        Private onBeginSendSimpleSMS2Delegate As BeginOperationDelegate
        
        Private onEndSendSimpleSMS2Delegate As EndOperationDelegate
        
        Private onSendSimpleSMS2CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SendSms triple is the one whose end delegate returns three values, because the reply
        ''' carries recId and status besides the Integer result. Its begin delegate also unpacks the
        ''' most arguments of any operation, nine in all.
        ''' </summary>
        Private onBeginSendSmsDelegate As BeginOperationDelegate
        
        Private onEndSendSmsDelegate As EndOperationDelegate
        
        Private onSendSmsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' For SendWithDomain, the begin delegate unpacks seven arguments, one more than the simple
        ''' sends, because domainName follows isflash.
        ''' </summary>
        Private onBeginSendWithDomainDelegate As BeginOperationDelegate
        
        Private onEndSendWithDomainDelegate As EndOperationDelegate
        
        Private onSendWithDomainCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' In the GetSmsPrice delegates, the begin step unboxes two Integer counts and the end step
        ''' boxes a Double, so a handler finds the price as a boxed Double in Results(0).
        ''' </summary>
        Private onBeginGetSmsPriceDelegate As BeginOperationDelegate
        
        Private onEndGetSmsPriceDelegate As EndOperationDelegate
        
        Private onGetSmsPriceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetCredit delegates pack only the two credentials on the way in and hand back one
        ''' boxed Double on the way out.
        ''' </summary>
        Private onBeginGetCreditDelegate As BeginOperationDelegate
        
        Private onEndGetCreditDelegate As EndOperationDelegate
        
        Private onGetCreditCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetDelivery begin delegate calls the interface-level BeginGetDelivery directly,
        ''' since this operation has no request wrapper to build and no flattened Begin overload.
        ''' </summary>
        Private onBeginGetDeliveryDelegate As BeginOperationDelegate
        
        Private onEndGetDeliveryDelegate As EndOperationDelegate
        
        Private onGetDeliveryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like GetDelivery, GetDelivery2 asks about one recId, but the argument array these
        ''' delegates use holds a String, not a boxed Long.
        ''' </summary>
        Private onBeginGetDelivery2Delegate As BeginOperationDelegate
        
        Private onEndGetDelivery2Delegate As EndOperationDelegate
        
        Private onGetDelivery2CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' For GetMultiDelivery, Results(0) will hold the Byte array from the reply, or Nothing
        ''' when the reply body's result member is Nothing.
        ''' </summary>
        Private onBeginGetMultiDeliveryDelegate As BeginOperationDelegate
        
        Private onEndGetMultiDeliveryDelegate As EndOperationDelegate
        
        Private onGetMultiDeliveryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetMultiDelivery2 fields differ from the GetMultiDelivery ones only in the
        ''' ArrayOfString they place in Results(0).
        ''' </summary>
        Private onBeginGetMultiDelivery2Delegate As BeginOperationDelegate
        
        Private onEndGetMultiDelivery2Delegate As EndOperationDelegate
        
        Private onGetMultiDelivery2CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetDeliveries argument array is ordered recIds first. Every other operation that
        ''' takes credentials packs username first.
        ''' </summary>
        Private onBeginGetDeliveriesDelegate As BeginOperationDelegate
        
        Private onEndGetDeliveriesDelegate As EndOperationDelegate
        
        Private onGetDeliveriesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetInboxCount argument array has three elements, with the Boolean isRead boxed last
        ''' after the two credentials.
        ''' </summary>
        Private onBeginGetInboxCountDelegate As BeginOperationDelegate
        
        Private onEndGetInboxCountDelegate As EndOperationDelegate
        
        Private onGetInboxCountCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The getMessages fields keep the operation's lowercase g in their names. Results(0) will
        ''' be a MessagesBL array.
        ''' </summary>
        Private onBegingetMessagesDelegate As BeginOperationDelegate
        
        Private onEndgetMessagesDelegate As EndOperationDelegate
        
        Private ongetMessagesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reads the one client endpoint configured for the SendSoap contract. ClientBase throws if
        ''' the configuration has none, or more than one without a name to choose between them.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects one named client endpoint when the configuration holds several for this
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name must match a client endpoint configured for the SendSoap contract.
            ' Otherwise ClientBase throws, and no call can be made with this instance.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address of the named endpoint, while the binding and
        ''' behaviours still come from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' ClientBase turns the string into an EndpointAddress, so a malformed URI fails while
            ' the client is being built, before any operation is called.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string-address overload, except that it takes a ready EndpointAddress. Such
        ''' an address can carry an identity or address headers alongside the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry, because the binding and address are both supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' No configuration is read, so anything a configured endpoint would supply, such as
            ' client credentials, has to be set through ClientCredentials or Endpoint in code.
            ' That must happen before the first call opens the channel factory, since ClientBase
            ' rejects such changes once the factory is open.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events are raised only by the completion callbacks of the Async methods.
        ''' Synchronous and Begin/End calls never raise them.
        ''' </summary>
        Public Event SendSimpleSMSCompleted As System.EventHandler(Of SendSimpleSMSCompletedEventArgs)
        
        ''' <summary>
        ''' Handlers receive the one-element Results built by OnEndSendSimpleSMS2, so the args carry
        ''' a single String reply.
        ''' </summary>
        Public Event SendSimpleSMS2Completed As System.EventHandler(Of SendSimpleSMS2CompletedEventArgs)
        
        ''' <summary>
        ''' Results holds more than one value only for this event: the recId array, the status bytes
        ''' and the Integer, in the order OnEndSendSms packs them.
        ''' </summary>
        Public Event SendSmsCompleted As System.EventHandler(Of SendSmsCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the String reply of SendWithDomain boxed as the only element of Results.
        ''' </summary>
        Public Event SendWithDomainCompleted As System.EventHandler(Of SendWithDomainCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the price from OnEndGetSmsPrice as a boxed Double in Results(0). The counts
        ''' that were asked about are not echoed back.
        ''' </summary>
        Public Event GetSmsPriceCompleted As System.EventHandler(Of GetSmsPriceCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the credit balance as a boxed Double in Results(0). No other reply data
        ''' reaches the handler.
        ''' </summary>
        Public Event GetCreditCompleted As System.EventHandler(Of GetCreditCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the Integer from EndGetDelivery boxed in Results(0). The Long recId that was
        ''' queried is not part of the args.
        ''' </summary>
        Public Event GetDeliveryCompleted As System.EventHandler(Of GetDeliveryCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the Integer from EndGetDelivery2 in Results(0). The request's recId is not
        ''' included, so pass it as userState if the handler needs to know which id the status
        ''' belongs to.
        ''' </summary>
        Public Event GetDelivery2Completed As System.EventHandler(Of GetDelivery2CompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the Byte array reply of GetMultiDelivery as the whole of Results(0).
        ''' </summary>
        Public Event GetMultiDeliveryCompleted As System.EventHandler(Of GetMultiDeliveryCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the ArrayOfString reply of GetMultiDelivery2 in Results(0).
        ''' </summary>
        Public Event GetMultiDelivery2Completed As System.EventHandler(Of GetMultiDelivery2CompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the ArrayOfInt reply in Results(0). Passing the recIds themselves as
        ''' userState lets the handler line the two up.
        ''' </summary>
        Public Event GetDeliveriesCompleted As System.EventHandler(Of GetDeliveriesCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the Integer count from GetInboxCount in Results(0).
        ''' </summary>
        Public Event GetInboxCountCompleted As System.EventHandler(Of GetInboxCountCompletedEventArgs)
        
        ''' <summary>
        ''' Raised with the MessagesBL array in Results(0). The location, index and count that were
        ''' sent are not echoed back in the args.
        ''' </summary>
        Public Event getMessagesCompleted As System.EventHandler(Of getMessagesCompletedEventArgs)
        
        ''' <summary>
        ''' Message-contract form required by SendSoap. EditorBrowsable Advanced hides it from
        ''' completion lists by default, so callers see the flattened overload first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendSimpleSMS(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest) As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.SendSimpleSMS
            ' The channel is created and opened on first use. Once it faults, later calls on this
            ' instance fail, and a new client has to be created.
            Return MyBase.Channel.SendSimpleSMS(request)
        End Function
        
        ''' <summary>
        ''' [to] is bracketed because To is a Visual Basic keyword. All recipients go in one
        ''' ArrayOfString, and the reply is an ArrayOfString too.
        ''' </summary>
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As SMS_SERVICE.Payamak_aria.ArrayOfString
            ' A fresh request and body are built for every call, so nothing is shared between
            ' calls.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest = New SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest
            ' Each flattened parameter is copied into the body member of the same name, and none
            ' is checked first. Nothing or empty values go out exactly as given.
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSimpleSMSRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            ' Going through the SendSoap view lands in the request overload above, the member that
            ' implements the contract, which passes the message to the channel.
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).SendSimpleSMS(inValue)
            ' Only the result member of the reply body reaches the caller.
            Return retVal.Body.SendSimpleSMSResult
        End Function
        
        ''' <summary>
        ''' In the request form of Begin, the IAsyncResult returned belongs to the channel. Its
        ''' callback runs on whichever thread finishes the I/O, without the SynchronizationContext
        ''' capture that the Async form gets.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendSimpleSMS(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginSendSimpleSMS
            Return MyBase.Channel.BeginSendSimpleSMS(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same request as SendSimpleSMS without blocking. callback and asyncState go
        ''' straight to the channel, and the returned IAsyncResult must be passed to exactly one
        ''' EndSendSimpleSMS.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same body as the synchronous flattened overload. The two blocks are written out
            ' separately, so a new contract field has to be added to both or the Begin path will
            ' send it empty.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest = New SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSimpleSMSRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            ' If the channel finishes synchronously, callback can run before this call returns,
            ' and IAsyncResult.CompletedSynchronously is then True. A callback that assumes it
            ' always runs later can misbehave in that case.
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginSendSimpleSMS(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This implements the interface's EndSendSimpleSMS under another name. The public
        ''' EndSendSimpleSMS below takes the same single IAsyncResult and differs only in return
        ''' type, and Visual Basic cannot overload on return type alone. The Implements clause, not
        ''' the name, ties this member to the contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndSendSimpleSMS(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndSendSimpleSMS
            ' Faults, timeouts and communication errors from the send surface here, because End is
            ' where the asynchronous pattern rethrows anything that went wrong while the call was
            ' in flight.
            Return MyBase.Channel.EndSendSimpleSMS(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSendSimpleSMS(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.ArrayOfString
            ' The cast is required here. Without it, a call by this name would resolve to this
            ' method itself and recurse. The interface routes to
            ' Payamak_aria_SendSoap_EndSendSimpleSMS, which returns the full response message.
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndSendSimpleSMS(result)
            ' A Begin/End caller gets here the same ArrayOfString as the synchronous flattened
            ' SendSimpleSMS returns.
            Return retVal.Body.SendSimpleSMSResult
        End Function
        
        ''' <summary>
        ''' Unpacks the array built in SendSimpleSMSAsync, so indexes 0 to 5 must match that packing
        ''' order. CType turns each boxed element back into its parameter type.
        ''' </summary>
        Private Function OnBeginSendSimpleSMS(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CType of a Nothing element to String gives Nothing. A caller that passed Nothing for
            ' username therefore sends Nothing, without an exception at this point.
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            Dim [to] As SMS_SERVICE.Payamak_aria.ArrayOfString = CType(inValues(2),SMS_SERVICE.Payamak_aria.ArrayOfString)
            Dim from As String = CType(inValues(3),String)
            Dim text As String = CType(inValues(4),String)
            ' Index 5 always holds a boxed Boolean, because SendSimpleSMSAsync declares isflash as
            ' Boolean, and CType unboxes it. True packed there is read back as True.
            Dim isflash As Boolean = CType(inValues(5),Boolean)
            ' callback and asyncState come from ClientBase, not from the user. The completion
            ' therefore goes back into InvokeAsync's handling, which then calls OnEndSendSimpleSMS
            ' with the IAsyncResult returned here.
            Return Me.BeginSendSimpleSMS(username, password, [to], from, text, isflash, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' An exception thrown by EndSendSimpleSMS leaves here, and ClientBase reports it as Error
        ''' on the completed event. On success, the one-element array becomes Results, with the
        ''' ArrayOfString reply at index 0.
        ''' </summary>
        Private Function OnEndSendSimpleSMS(ByVal result As System.IAsyncResult) As Object()
            ' Me.EndSendSimpleSMS is the public overload returning ArrayOfString. It reaches the
            ' channel through the interface End implementation and strips the response message
            ' down to its result.
            Dim retVal As SMS_SERVICE.Payamak_aria.ArrayOfString = Me.EndSendSimpleSMS(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Every On...Completed method below has this same shape. It tests for subscribers, unwraps
        ''' the state as InvokeAsyncCompletedEventArgs, and raises the typed event with Results,
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Private Sub OnSendSimpleSMSCompleted(ByVal state As Object)
            ' SendSimpleSMSCompletedEvent is the backing field Visual Basic declares for the
            ' event. With no handler attached, the completion is discarded, including any Error. A
            ' handler has to be subscribed before the call finishes to see the outcome.
            If (Not (Me.SendSimpleSMSCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase built for this call.
                ' Its Results is the array returned by OnEndSendSimpleSMS, and Error, Cancelled
                ' and UserState are passed on unchanged.
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendSimpleSMSCompleted(Me, New SendSimpleSMSCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Without a userState, completions of overlapping calls cannot be told apart in the
        ''' handler. Pass a distinct userState per call when several sends may be in flight.
        ''' </summary>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' Delegates to the seven-argument overload with Nothing as userState, so the delegate
            ' setup and the argument packing live in one place.
            Me.SendSimpleSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' The three delegates are built on the first asynchronous call and reused on every
            ' later one. Each call after the first only allocates its argument array.
            If (Me.onBeginSendSimpleSMSDelegate Is Nothing) Then
                Me.onBeginSendSimpleSMSDelegate = AddressOf Me.OnBeginSendSimpleSMS
            End If
            If (Me.onEndSendSimpleSMSDelegate Is Nothing) Then
                Me.onEndSendSimpleSMSDelegate = AddressOf Me.OnEndSendSimpleSMS
            End If
            If (Me.onSendSimpleSMSCompletedDelegate Is Nothing) Then
                Me.onSendSimpleSMSCompletedDelegate = AddressOf Me.OnSendSimpleSMSCompleted
            End If
            ' InvokeAsync creates an AsyncOperation for userState, which captures the current
            ' SynchronizationContext. Started on the Windows Forms UI thread, the completion
            ' callback, and so SendSimpleSMSCompleted, runs back on that thread. Started from a
            ' thread with no context, it runs on a pool thread. An exception from the begin step
            ' is reported through the event's Error instead of being thrown from this method.
            MyBase.InvokeAsync(Me.onBeginSendSimpleSMSDelegate, New Object() {username, password, [to], from, text, isflash}, Me.onEndSendSimpleSMSDelegate, Me.onSendSimpleSMSCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the request message to the channel untouched. Any body the caller built, including
        ''' one with Nothing members, goes out as it stands.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendSimpleSMS2(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request) As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.SendSimpleSMS2
            Return MyBase.Channel.SendSimpleSMS2(request)
        End Function
        
        ''' <summary>
        ''' Single-recipient variant. [to] is one String rather than an ArrayOfString, and the reply
        ''' is a single String.
        ''' </summary>
        Public Function SendSimpleSMS2(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' Fills the same six body members as SendSimpleSMS, except that to holds the one
            ' String recipient.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request = New SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSimpleSMS2RequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).SendSimpleSMS2(inValue)
            ' Returns the String result member of the reply body as it arrived.
            Return retVal.Body.SendSimpleSMS2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendSimpleSMS2(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginSendSimpleSMS2
            ' An IAsyncResult from this call can be finished through the interface
            ' EndSendSimpleSMS2, which this class implements as
            ' Payamak_aria_SendSoap_EndSendSimpleSMS2, or through the public EndSendSimpleSMS2,
            ' which unwraps the String.
            Return MyBase.Channel.BeginSendSimpleSMS2(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendSimpleSMS2(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the synchronous body-building for SendSimpleSMS2. The two blocks are kept in
            ' step by hand.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request = New SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSimpleSMS2RequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginSendSimpleSMS2(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed for the same reason as the SendSimpleSMS End implementation: the public
        ''' EndSendSimpleSMS2 has the same parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndSendSimpleSMS2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.EndSendSimpleSMS2
            ' Returns the whole response message so that the public End can pick out
            ' SendSimpleSMS2Result. Errors from the call are rethrown at this point.
            Return MyBase.Channel.EndSendSimpleSMS2(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSendSimpleSMS2(ByVal result As System.IAsyncResult) As String
            ' Goes through the SendSoap cast for the same reason as EndSendSimpleSMS. A direct
            ' call by this name would resolve to this method and recurse.
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndSendSimpleSMS2(result)
            Return retVal.Body.SendSimpleSMS2Result
        End Function
        
        ''' <summary>
        ''' Indexes 0 to 5 follow the packing order in SendSimpleSMS2Async. Index 2 is a single
        ''' String here, not an ArrayOfString.
        ''' </summary>
        Private Function OnBeginSendSimpleSMS2(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            ' SendSimpleSMS2Async types [to] as String, so this element is a String or Nothing,
            ' and CType passes either through unchanged.
            Dim [to] As String = CType(inValues(2),String)
            Dim from As String = CType(inValues(3),String)
            Dim text As String = CType(inValues(4),String)
            Dim isflash As Boolean = CType(inValues(5),Boolean)
            ' Goes through the flattened BeginSendSimpleSMS2, so the request body is built when
            ' InvokeAsync invokes the begin delegate, on the thread that called
            ' SendSimpleSMS2Async.
            Return Me.BeginSendSimpleSMS2(username, password, [to], from, text, isflash, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply in a one-element array, which becomes Results on
        ''' SendSimpleSMS2CompletedEventArgs.
        ''' </summary>
        Private Function OnEndSendSimpleSMS2(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndSendSimpleSMS2(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSendSimpleSMS2Completed(ByVal state As Object)
            ' The subscriber check happens only here, at completion. A handler attached after
            ' SendSimpleSMS2Async returns still sees the outcome, as long as it is attached before
            ' this callback runs.
            If (Not (Me.SendSimpleSMS2CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendSimpleSMS2Completed(Me, New SendSimpleSMS2CompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' Forwards with Nothing as userState, so the handler finds e.UserState empty and
            ' cannot tell this call from another one in flight.
            Me.SendSimpleSMS2Async(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            If (Me.onBeginSendSimpleSMS2Delegate Is Nothing) Then
                Me.onBeginSendSimpleSMS2Delegate = AddressOf Me.OnBeginSendSimpleSMS2
            End If
            If (Me.onEndSendSimpleSMS2Delegate Is Nothing) Then
                Me.onEndSendSimpleSMS2Delegate = AddressOf Me.OnEndSendSimpleSMS2
            End If
            If (Me.onSendSimpleSMS2CompletedDelegate Is Nothing) Then
                Me.onSendSimpleSMS2CompletedDelegate = AddressOf Me.OnSendSimpleSMS2Completed
            End If
            ' Same packing order as SendSimpleSMSAsync, but [to] is a single String.
            MyBase.InvokeAsync(Me.onBeginSendSimpleSMS2Delegate, New Object() {username, password, [to], from, text, isflash}, Me.onEndSendSimpleSMS2Delegate, Me.onSendSimpleSMS2CompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendSms(ByVal request As SMS_SERVICE.Payamak_aria.SendSmsRequest) As SMS_SERVICE.Payamak_aria.SendSmsResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.SendSms
            ' The response message holds recId and status as well as the result, so a caller of
            ' this form reads all three from its Body.
            Return MyBase.Channel.SendSms(request)
        End Function
        
        ''' <summary>
        ''' recId and status travel both ways. The caller's values are sent in the request body, and
        ''' both are then replaced by the values in the reply. Passing Nothing sends Nothing, and
        ''' afterwards the variables hold whatever the reply carried, which may itself be Nothing.
        ''' </summary>
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByRef status As Byte()) As Integer
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSmsRequest = New SMS_SERVICE.Payamak_aria.SendSmsRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSmsRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            ' udh is copied as given. Like the other strings in the body, it may be Nothing.
            inValue.Body.udh = udh
            ' The caller's current recId and status go into the request before the reply replaces
            ' them.
            inValue.Body.recId = recId
            inValue.Body.status = status
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSmsResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).SendSms(inValue)
            ' These assignments run only after a reply has arrived. If the call throws, the
            ' caller's recId and status keep the values passed in.
            recId = retVal.Body.recId
            status = retVal.Body.status
            ' The Integer result is returned only after both ByRef arguments have been overwritten
            ' from the reply.
            Return retVal.Body.SendSmsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendSms(ByVal request As SMS_SERVICE.Payamak_aria.SendSmsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginSendSms
            ' In this form, the response from EndSendSms(IAsyncResult) carries recId and status in
            ' its body. Nothing is written back into the request object the caller built.
            Return MyBase.Channel.BeginSendSms(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' recId and status are ByVal here. Their returned values come back only through the Out
        ''' parameters of EndSendSms.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendSms(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal status As Byte(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' status is a Byte array, so the body keeps the caller's array reference rather than a
            ' copy of its bytes.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendSmsRequest = New SMS_SERVICE.Payamak_aria.SendSmsRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendSmsRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            inValue.Body.udh = udh
            inValue.Body.recId = recId
            inValue.Body.status = status
            ' Begin here only starts the send. The recId and status in the reply can be read only
            ' after the matching EndSendSms.
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginSendSms(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This End implementation keeps the interface name, unlike the others. The public
        ''' EndSendSms adds the two Out parameters, so the parameter lists differ and both can share
        ''' the name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndSendSms(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSmsResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndSendSms
            ' Both the public EndSendSms and SendSoap callers end up here. A direct
            ' Me.EndSendSms(result) call also resolves to this member, since it is the only
            ' one-argument overload.
            Return MyBase.Channel.EndSendSms(result)
        End Function
        
        ''' <summary>
        ''' The Out attributes mean callers do not need to initialise recId and status. Nothing from
        ''' the caller is sent from here, because the request was already built in BeginSendSms. Any
        ''' values passed to Begin are simply replaced by the reply's arrays.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSendSms(ByVal result As System.IAsyncResult, <System.Runtime.InteropServices.Out()> ByRef recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, <System.Runtime.InteropServices.Out()> ByRef status As Byte()) As Integer
            ' The cast reaches the one-argument EndSendSms above through the interface. Overload
            ' resolution by argument count would pick that member anyway.
            Dim retVal As SMS_SERVICE.Payamak_aria.SendSmsResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndSendSms(result)
            ' The out values are set before the return, so on every normal return both hold the
            ' reply's values. If the End call throws, this method assigns neither.
            recId = retVal.Body.recId
            status = retVal.Body.status
            Return retVal.Body.SendSmsResult
        End Function
        
        ''' <summary>
        ''' The indexes mirror the packing order in SendSmsAsync. A wrong index would hand a value
        ''' of one parameter to another, or fail in CType, before any request is sent.
        ''' </summary>
        Private Function OnBeginSendSms(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            Dim [to] As SMS_SERVICE.Payamak_aria.ArrayOfString = CType(inValues(2),SMS_SERVICE.Payamak_aria.ArrayOfString)
            Dim from As String = CType(inValues(3),String)
            Dim text As String = CType(inValues(4),String)
            Dim isflash As Boolean = CType(inValues(5),Boolean)
            Dim udh As String = CType(inValues(6),String)
            ' A recId of Nothing packed by SendSmsAsync comes back here as Nothing and is sent as
            ' Nothing.
            Dim recId As SMS_SERVICE.Payamak_aria.ArrayOfLong = CType(inValues(7),SMS_SERVICE.Payamak_aria.ArrayOfLong)
            ' For example, a status array {1, 2} packed at index 8 is read back as that same array
            ' object, not as a copy of it.
            Dim status() As Byte = CType(inValues(8),Byte())
            ' The eleven arguments follow the order BeginSendSms declares, with ClientBase's
            ' callback and state last.
            Return Me.BeginSendSms(username, password, [to], from, text, isflash, udh, recId, status, callback, asyncState)
        End Function
        
        Private Function OnEndSendSms(ByVal result As System.IAsyncResult) As Object()
            ' Both out arguments start at the default for their type, so EndSendSms can assign
            ' them. If EndSendSms throws, the exception leaves this method and no Results array is
            ' built.
            Dim recId As SMS_SERVICE.Payamak_aria.ArrayOfLong = Me.GetDefaultValueForInitialization(Of SMS_SERVICE.Payamak_aria.ArrayOfLong)
            Dim status() As Byte = Me.GetDefaultValueForInitialization(Of Byte())
            ' Uses the three-argument EndSendSms, so recId and status are filled from the reply
            ' body before retVal is packed alongside them.
            Dim retVal As Integer = Me.EndSendSms(result, recId, status)
            ' Results holds recId, status, then the integer result, in that order. Any code that
            ' reads SendSmsCompletedEventArgs.Results by index depends on this order.
            Return New Object() {recId, status, retVal}
        End Function
        
        ''' <summary>
        ''' Handlers get recId, status and the Integer from Results. The args receive the whole
        ''' three-element array in one piece.
        ''' </summary>
        Private Sub OnSendSmsCompleted(ByVal state As Object)
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' recId and status are passed by value here, so the caller's variables are never updated.
        ''' The reply's arrays can only be read from the SendSmsCompleted event.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal status() As Byte)
            ' Passes Nothing as userState. The handler must then rely on Results alone to tell
            ' which send completed.
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal status() As Byte, ByVal userState As Object)
            If (Me.onBeginSendSmsDelegate Is Nothing) Then
                Me.onBeginSendSmsDelegate = AddressOf Me.OnBeginSendSms
            End If
            If (Me.onEndSendSmsDelegate Is Nothing) Then
                Me.onEndSendSmsDelegate = AddressOf Me.OnEndSendSms
            End If
            If (Me.onSendSmsCompletedDelegate Is Nothing) Then
                Me.onSendSmsCompletedDelegate = AddressOf Me.OnSendSmsCompleted
            End If
            ' The nine values are packed in the order OnBeginSendSms unpacks them, at indexes 0
            ' through 8. Adding or moving a parameter means changing both places together.
            MyBase.InvokeAsync(Me.onBeginSendSmsDelegate, New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.onEndSendSmsDelegate, Me.onSendSmsCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendWithDomain(ByVal request As SMS_SERVICE.Payamak_aria.SendWithDomainRequest) As SMS_SERVICE.Payamak_aria.SendWithDomainResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.SendWithDomain
            ' No body is built here. The caller's own SendWithDomainRequest goes to the channel as
            ' it stands.
            Return MyBase.Channel.SendWithDomain(request)
        End Function
        
        ''' <summary>
        ''' Single-recipient send that also carries domainName, which is forwarded unchanged. The
        ''' reply is one String.
        ''' </summary>
        Public Function SendWithDomain(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String) As String
            ' Same body as SendSimpleSMS2, with domainName added after isflash.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendWithDomainRequest = New SMS_SERVICE.Payamak_aria.SendWithDomainRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendWithDomainRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            inValue.Body.domainName = domainName
            ' Lands through the interface in the request-form SendWithDomain above, which passes
            ' the message to the channel.
            Dim retVal As SMS_SERVICE.Payamak_aria.SendWithDomainResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).SendWithDomain(inValue)
            Return retVal.Body.SendWithDomainResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendWithDomain(ByVal request As SMS_SERVICE.Payamak_aria.SendWithDomainRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginSendWithDomain
            ' Request-form Begin. Pair it with the interface EndSendWithDomain, which this class
            ' implements as Payamak_aria_SendSoap_EndSendWithDomain.
            Return MyBase.Channel.BeginSendWithDomain(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendWithDomain(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Body built exactly as in the synchronous SendWithDomain. A change to either block
            ' needs the same change in the other.
            Dim inValue As SMS_SERVICE.Payamak_aria.SendWithDomainRequest = New SMS_SERVICE.Payamak_aria.SendWithDomainRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.SendWithDomainRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            inValue.Body.domainName = domainName
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginSendWithDomain(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndSendWithDomain(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendWithDomainResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndSendWithDomain
            ' Bound to SendSoap.EndSendWithDomain by its Implements clause. The public
            ' EndSendWithDomain below takes the same lone IAsyncResult, so the two could not share
            ' a name.
            Return MyBase.Channel.EndSendWithDomain(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSendWithDomain(ByVal result As System.IAsyncResult) As String
            Dim retVal As SMS_SERVICE.Payamak_aria.SendWithDomainResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndSendWithDomain(result)
            ' Returns SendWithDomainResult, the same String the synchronous flattened form
            ' returns.
            Return retVal.Body.SendWithDomainResult
        End Function
        
        Private Function OnBeginSendWithDomain(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            Dim [to] As String = CType(inValues(2),String)
            Dim from As String = CType(inValues(3),String)
            Dim text As String = CType(inValues(4),String)
            Dim isflash As Boolean = CType(inValues(5),Boolean)
            ' domainName is the seventh element, index 6, matching the packing order in
            ' SendWithDomainAsync.
            Dim domainName As String = CType(inValues(6),String)
            ' domainName is passed after isflash, matching the flattened BeginSendWithDomain
            ' signature. ClientBase's callback and state follow it.
            Return Me.BeginSendWithDomain(username, password, [to], from, text, isflash, domainName, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the String reply as Results(0) for SendWithDomainCompleted.
        ''' </summary>
        Private Function OnEndSendWithDomain(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndSendWithDomain(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs in the context captured when SendWithDomainAsync started the call. If that was a
        ''' Windows Forms UI thread, a handler can update controls without Invoke.
        ''' </summary>
        Private Sub OnSendWithDomainCompleted(ByVal state As Object)
            If (Not (Me.SendWithDomainCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendWithDomainCompleted(Me, New SendWithDomainCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven operation values plus Nothing for userState go to the full overload.
        ''' </summary>
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String)
            Me.SendWithDomainAsync(username, password, [to], from, text, isflash, domainName, Nothing)
        End Sub
        
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String, ByVal userState As Object)
            If (Me.onBeginSendWithDomainDelegate Is Nothing) Then
                Me.onBeginSendWithDomainDelegate = AddressOf Me.OnBeginSendWithDomain
            End If
            If (Me.onEndSendWithDomainDelegate Is Nothing) Then
                Me.onEndSendWithDomainDelegate = AddressOf Me.OnEndSendWithDomain
            End If
            If (Me.onSendWithDomainCompletedDelegate Is Nothing) Then
                Me.onSendWithDomainCompletedDelegate = AddressOf Me.OnSendWithDomainCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSendWithDomainDelegate, New Object() {username, password, [to], from, text, isflash, domainName}, Me.onEndSendWithDomainDelegate, Me.onSendWithDomainCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetSmsPrice(ByVal request As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest) As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.GetSmsPrice
            ' The request goes to the channel unchanged. The counts inside it are whatever the
            ' caller set.
            Return MyBase.Channel.GetSmsPrice(request)
        End Function
        
        ''' <summary>
        ''' irancellCount and mtnCount are sent exactly as given, and nothing on this side rejects
        ''' zero or negative counts. The price comes back as a Double.
        ''' </summary>
        Public Function GetSmsPrice(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String) As Double
            ' The counts and strings are copied into the body one to one, the two Integer counts
            ' before from and text.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest = New SMS_SERVICE.Payamak_aria.GetSmsPriceRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetSmsPriceRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.irancellCount = irancellCount
            inValue.Body.mtnCount = mtnCount
            inValue.Body.from = from
            inValue.Body.text = text
            Dim retVal As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetSmsPrice(inValue)
            ' GetSmsPriceResult is a Double and is returned without any rounding or conversion on
            ' this side.
            Return retVal.Body.GetSmsPriceResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetSmsPrice(ByVal request As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetSmsPrice
            ' In the request form of Begin, the interface End returns the full response, while the
            ' public EndGetSmsPrice returns only the Double.
            Return MyBase.Channel.BeginGetSmsPrice(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSmsPrice(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the synchronous GetSmsPrice body. Both place the counts before from and
            ' text.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest = New SMS_SERVICE.Payamak_aria.GetSmsPriceRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetSmsPriceRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.irancellCount = irancellCount
            inValue.Body.mtnCount = mtnCount
            inValue.Body.from = from
            inValue.Body.text = text
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetSmsPrice(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetSmsPrice(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetSmsPrice
            ' Named apart from the public EndGetSmsPrice, because both take only an IAsyncResult
            ' and would otherwise differ in return type alone.
            Return MyBase.Channel.EndGetSmsPrice(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSmsPrice(ByVal result As System.IAsyncResult) As Double
            Dim retVal As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetSmsPrice(result)
            Return retVal.Body.GetSmsPriceResult
        End Function
        
        Private Function OnBeginGetSmsPrice(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            ' The two counts come back from their boxes as Integer. Their order, irancellCount
            ' before mtnCount, must match the packing in GetSmsPriceAsync.
            Dim irancellCount As Integer = CType(inValues(2),Integer)
            Dim mtnCount As Integer = CType(inValues(3),Integer)
            Dim from As String = CType(inValues(4),String)
            Dim text As String = CType(inValues(5),String)
            Return Me.BeginGetSmsPrice(username, password, irancellCount, mtnCount, from, text, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Double reply is boxed into Results(0).
        ''' </summary>
        Private Function OnEndGetSmsPrice(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Double = Me.EndGetSmsPrice(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetSmsPriceCompleted(ByVal state As Object)
            ' ClientBase always passes its InvokeAsyncCompletedEventArgs as state, so the CType
            ' below succeeds for any call started through GetSmsPriceAsync.
            If (Not (Me.GetSmsPriceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSmsPriceCompleted(Me, New GetSmsPriceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String)
            Me.GetSmsPriceAsync(username, password, irancellCount, mtnCount, from, text, Nothing)
        End Sub
        
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String, ByVal userState As Object)
            If (Me.onBeginGetSmsPriceDelegate Is Nothing) Then
                Me.onBeginGetSmsPriceDelegate = AddressOf Me.OnBeginGetSmsPrice
            End If
            If (Me.onEndGetSmsPriceDelegate Is Nothing) Then
                Me.onEndGetSmsPriceDelegate = AddressOf Me.OnEndGetSmsPrice
            End If
            If (Me.onGetSmsPriceCompletedDelegate Is Nothing) Then
                Me.onGetSmsPriceCompletedDelegate = AddressOf Me.OnGetSmsPriceCompleted
            End If
            ' The Integers are boxed into the Object array. For example, irancellCount 3 and
            ' mtnCount 0 become boxed Integers at indexes 2 and 3, which OnBeginGetSmsPrice
            ' unboxes back to 3 and 0.
            MyBase.InvokeAsync(Me.onBeginGetSmsPriceDelegate, New Object() {username, password, irancellCount, mtnCount, from, text}, Me.onEndGetSmsPriceDelegate, Me.onGetSmsPriceCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCredit(ByVal request As SMS_SERVICE.Payamak_aria.GetCreditRequest) As SMS_SERVICE.Payamak_aria.GetCreditResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.GetCredit
            ' Channel call with the caller's GetCreditRequest as it stands.
            Return MyBase.Channel.GetCredit(request)
        End Function
        
        ''' <summary>
        ''' Only credentials are sent, and the balance comes back as a Double.
        ''' </summary>
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' GetCredit's body has only two members to fill, username and password.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetCreditRequest = New SMS_SERVICE.Payamak_aria.GetCreditRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetCreditRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As SMS_SERVICE.Payamak_aria.GetCreditResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetCredit(inValue)
            ' The Double balance is returned exactly as it was read from the reply body.
            Return retVal.Body.GetCreditResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetCredit(ByVal request As SMS_SERVICE.Payamak_aria.GetCreditRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetCredit
            Return MyBase.Channel.BeginGetCredit(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCredit(ByVal username As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-member body as the synchronous GetCredit.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetCreditRequest = New SMS_SERVICE.Payamak_aria.GetCreditRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetCreditRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetCredit(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetCredit(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetCreditResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetCredit
            ' Kept apart by name from the public EndGetCredit, which has the identical parameter
            ' list and returns only the Double.
            Return MyBase.Channel.EndGetCredit(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCredit(ByVal result As System.IAsyncResult) As Double
            Dim retVal As SMS_SERVICE.Payamak_aria.GetCreditResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetCredit(result)
            Return retVal.Body.GetCreditResult
        End Function
        
        Private Function OnBeginGetCredit(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only indexes 0 and 1 are read, since GetCreditAsync packs nothing else.
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            Return Me.BeginGetCredit(username, password, callback, asyncState)
        End Function
        
        Private Function OnEndGetCredit(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Double = Me.EndGetCredit(result)
            ' Boxes the Double balance as Results(0) for GetCreditCompleted.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetCreditCompleted(ByVal state As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No userState is passed, so the handler cannot tell two overlapping credit queries apart.
        ''' </summary>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.onBeginGetCreditDelegate Is Nothing) Then
                Me.onBeginGetCreditDelegate = AddressOf Me.OnBeginGetCredit
            End If
            If (Me.onEndGetCreditDelegate Is Nothing) Then
                Me.onEndGetCreditDelegate = AddressOf Me.OnEndGetCredit
            End If
            If (Me.onGetCreditCompletedDelegate Is Nothing) Then
                Me.onGetCreditCompletedDelegate = AddressOf Me.OnGetCreditCompleted
            End If
            ' The argument array is {username, password}. userState travels separately and reaches
            ' the handler as e.UserState.
            MyBase.InvokeAsync(Me.onBeginGetCreditDelegate, New Object() {username, password}, Me.onEndGetCreditDelegate, Me.onGetCreditCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The only operation whose contract takes and returns plain values, so it has no request
        ''' wrapper and no flattened overload. It sends only the Long recId, with no credentials. It
        ''' is also the only synchronous form not marked EditorBrowsable Advanced.
        ''' </summary>
        Function GetDelivery(ByVal recId As Long) As Integer Implements SMS_SERVICE.Payamak_aria.SendSoap.GetDelivery
            ' No message wrapper is involved. The Long goes to the channel as a plain operation
            ' parameter and the Integer comes straight back.
            Return MyBase.Channel.GetDelivery(recId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetDelivery(ByVal recId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetDelivery
            ' Begin for the plain Long parameter. This operation has no other Begin form, so
            ' Begin/End callers use this one directly.
            Return MyBase.Channel.BeginGetDelivery(recId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Implemented under the interface's own name, since no public wrapper competes with it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetDelivery(ByVal result As System.IAsyncResult) As Integer Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetDelivery
            ' Returns the Integer directly, because there is no response message to unwrap.
            Return MyBase.Channel.EndGetDelivery(result)
        End Function
        
        Private Function OnBeginGetDelivery(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' recId arrives boxed at index 0, the only element GetDeliveryAsync packs.
            Dim recId As Long = CType(inValues(0),Long)
            ' Passes ClientBase's callback and state to the interface-level Begin, so completion
            ' returns to OnEndGetDelivery.
            Return Me.BeginGetDelivery(recId, callback, asyncState)
        End Function
        
        Private Function OnEndGetDelivery(ByVal result As System.IAsyncResult) As Object()
            ' The Integer from EndGetDelivery is boxed as Results(0).
            Dim retVal As Integer = Me.EndGetDelivery(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetDeliveryCompleted(ByVal state As Object)
            ' The handler sees the status Integer in Results(0), and the object given to
            ' GetDeliveryAsync as e.UserState.
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long)
            ' Forwards with userState Nothing.
            Me.GetDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long, ByVal userState As Object)
            If (Me.onBeginGetDeliveryDelegate Is Nothing) Then
                Me.onBeginGetDeliveryDelegate = AddressOf Me.OnBeginGetDelivery
            End If
            If (Me.onEndGetDeliveryDelegate Is Nothing) Then
                Me.onEndGetDeliveryDelegate = AddressOf Me.OnEndGetDelivery
            End If
            If (Me.onGetDeliveryCompletedDelegate Is Nothing) Then
                Me.onGetDeliveryCompletedDelegate = AddressOf Me.OnGetDeliveryCompleted
            End If
            ' recId is boxed as a Long. For example, 12345 is stored as a boxed Long 12345 and
            ' unboxed by CType in OnBeginGetDelivery.
            MyBase.InvokeAsync(Me.onBeginGetDeliveryDelegate, New Object() {recId}, Me.onEndGetDeliveryDelegate, Me.onGetDeliveryCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Reached only through the SendSoap interface. Callers use GetDelivery2(String) below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_GetDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetDelivery2Request) As SMS_SERVICE.Payamak_aria.GetDelivery2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.GetDelivery2
            ' Only the name differs from the contract's. The Implements clause binds this member
            ' to SendSoap.GetDelivery2.
            Return MyBase.Channel.GetDelivery2(request)
        End Function
        
        ''' <summary>
        ''' Takes recId as a String, unlike GetDelivery's Long, and sends no credentials. The status
        ''' comes back as an Integer.
        ''' </summary>
        Public Function GetDelivery2(ByVal recId As String) As Integer
            Dim inValue As SMS_SERVICE.Payamak_aria.GetDelivery2Request = New SMS_SERVICE.Payamak_aria.GetDelivery2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetDelivery2RequestBody
            ' recId is sent as text exactly as given. Nothing here parses it or checks that it is
            ' numeric.
            inValue.Body.recId = recId
            ' The cast is the only way to reach the request-based implementation, because it lives
            ' under a different name.
            Dim retVal As SMS_SERVICE.Payamak_aria.GetDelivery2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetDelivery2(inValue)
            Return retVal.Body.GetDelivery2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_BeginGetDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetDelivery2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetDelivery2
            ' Request-form Begin, named apart like the synchronous request form. Pair it with the
            ' interface EndGetDelivery2.
            Return MyBase.Channel.BeginGetDelivery2(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDelivery2(ByVal recId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-member body as GetDelivery2(String).
            Dim inValue As SMS_SERVICE.Payamak_aria.GetDelivery2Request = New SMS_SERVICE.Payamak_aria.GetDelivery2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetDelivery2RequestBody
            inValue.Body.recId = recId
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetDelivery2(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetDelivery2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetDelivery2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetDelivery2
            ' Returns the response message, from which the public EndGetDelivery2 takes out the
            ' Integer.
            Return MyBase.Channel.EndGetDelivery2(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetDelivery2(ByVal result As System.IAsyncResult) As Integer
            Dim retVal As SMS_SERVICE.Payamak_aria.GetDelivery2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetDelivery2(result)
            Return retVal.Body.GetDelivery2Result
        End Function
        
        Private Function OnBeginGetDelivery2(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the String recId that GetDelivery2Async packed at index 0.
            Dim recId As String = CType(inValues(0),String)
            Return Me.BeginGetDelivery2(recId, callback, asyncState)
        End Function
        
        Private Function OnEndGetDelivery2(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer = Me.EndGetDelivery2(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetDelivery2Completed(ByVal state As Object)
            If (Not (Me.GetDelivery2CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDelivery2Completed(Me, New GetDelivery2CompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String)
            Me.GetDelivery2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.onBeginGetDelivery2Delegate Is Nothing) Then
                Me.onBeginGetDelivery2Delegate = AddressOf Me.OnBeginGetDelivery2
            End If
            If (Me.onEndGetDelivery2Delegate Is Nothing) Then
                Me.onEndGetDelivery2Delegate = AddressOf Me.OnEndGetDelivery2
            End If
            If (Me.onGetDelivery2CompletedDelegate Is Nothing) Then
                Me.onGetDelivery2CompletedDelegate = AddressOf Me.OnGetDelivery2Completed
            End If
            MyBase.InvokeAsync(Me.onBeginGetDelivery2Delegate, New Object() {recId}, Me.onEndGetDelivery2Delegate, Me.onGetDelivery2CompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_GetMultiDelivery(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest) As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.GetMultiDelivery
            ' Channel call for the message form. The Byte array comes back inside the response
            ' body.
            Return MyBase.Channel.GetMultiDelivery(request)
        End Function
        
        ''' <summary>
        ''' Takes the same String recId as GetDelivery2, but the reply is a Byte array.
        ''' GetMultiDelivery2 takes the same argument and returns an ArrayOfString instead.
        ''' </summary>
        Public Function GetMultiDelivery(ByVal recId As String) As Byte()
            Dim inValue As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest = New SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequestBody
            inValue.Body.recId = recId
            Dim retVal As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetMultiDelivery(inValue)
            ' Returns the Byte array reference from the reply body. An empty array stays empty and
            ' Nothing stays Nothing, with no conversion here.
            Return retVal.Body.GetMultiDeliveryResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_BeginGetMultiDelivery(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetMultiDelivery
            Return MyBase.Channel.BeginGetMultiDelivery(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetMultiDelivery(ByVal recId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-member body as GetMultiDelivery(String).
            Dim inValue As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest = New SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequestBody
            inValue.Body.recId = recId
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetMultiDelivery(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetMultiDelivery(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetMultiDelivery
            ' Named apart from the public EndGetMultiDelivery, which takes the same IAsyncResult.
            Return MyBase.Channel.EndGetMultiDelivery(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetMultiDelivery(ByVal result As System.IAsyncResult) As Byte()
            Dim retVal As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetMultiDelivery(result)
            Return retVal.Body.GetMultiDeliveryResult
        End Function
        
        Private Function OnBeginGetMultiDelivery(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim recId As String = CType(inValues(0),String)
            Return Me.BeginGetMultiDelivery(recId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Byte array is boxed whole as the single element of Results.
        ''' </summary>
        Private Function OnEndGetMultiDelivery(ByVal result As System.IAsyncResult) As Object()
            Dim retVal() As Byte = Me.EndGetMultiDelivery(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetMultiDeliveryCompleted(ByVal state As Object)
            If (Not (Me.GetMultiDeliveryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetMultiDeliveryCompleted(Me, New GetMultiDeliveryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String)
            Me.GetMultiDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String, ByVal userState As Object)
            If (Me.onBeginGetMultiDeliveryDelegate Is Nothing) Then
                Me.onBeginGetMultiDeliveryDelegate = AddressOf Me.OnBeginGetMultiDelivery
            End If
            If (Me.onEndGetMultiDeliveryDelegate Is Nothing) Then
                Me.onEndGetMultiDeliveryDelegate = AddressOf Me.OnEndGetMultiDelivery
            End If
            If (Me.onGetMultiDeliveryCompletedDelegate Is Nothing) Then
                Me.onGetMultiDeliveryCompletedDelegate = AddressOf Me.OnGetMultiDeliveryCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetMultiDeliveryDelegate, New Object() {recId}, Me.onEndGetMultiDeliveryDelegate, Me.onGetMultiDeliveryCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_GetMultiDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request) As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.GetMultiDelivery2
            ' Channel call with the caller's GetMultiDelivery2Request, sent unchanged.
            Return MyBase.Channel.GetMultiDelivery2(request)
        End Function
        
        ''' <summary>
        ''' Same String recId as GetMultiDelivery, but the reply is an ArrayOfString.
        ''' </summary>
        Public Function GetMultiDelivery2(ByVal recId As String) As SMS_SERVICE.Payamak_aria.ArrayOfString
            Dim inValue As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request = New SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetMultiDelivery2RequestBody
            inValue.Body.recId = recId
            Dim retVal As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetMultiDelivery2(inValue)
            ' Returns GetMultiDelivery2Result from the body, which is Nothing if the reply held
            ' none.
            Return retVal.Body.GetMultiDelivery2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_BeginGetMultiDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetMultiDelivery2
            Return MyBase.Channel.BeginGetMultiDelivery2(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetMultiDelivery2(ByVal recId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-member body as the synchronous GetMultiDelivery2.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request = New SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetMultiDelivery2RequestBody
            inValue.Body.recId = recId
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetMultiDelivery2(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetMultiDelivery2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetMultiDelivery2
            ' Returns the response message whole, for the public End to unwrap.
            Return MyBase.Channel.EndGetMultiDelivery2(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetMultiDelivery2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.ArrayOfString
            Dim retVal As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetMultiDelivery2(result)
            Return retVal.Body.GetMultiDelivery2Result
        End Function
        
        Private Function OnBeginGetMultiDelivery2(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim recId As String = CType(inValues(0),String)
            Return Me.BeginGetMultiDelivery2(recId, callback, asyncState)
        End Function
        
        Private Function OnEndGetMultiDelivery2(ByVal result As System.IAsyncResult) As Object()
            ' The ArrayOfString reply is boxed at Results(0).
            Dim retVal As SMS_SERVICE.Payamak_aria.ArrayOfString = Me.EndGetMultiDelivery2(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetMultiDelivery2Completed(ByVal state As Object)
            ' Same completion path as the other operations. Results is the one-element array from
            ' OnEndGetMultiDelivery2.
            If (Not (Me.GetMultiDelivery2CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetMultiDelivery2Completed(Me, New GetMultiDelivery2CompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String)
            Me.GetMultiDelivery2Async(recId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array holds only recId. userState, if given, is the only way to identify
        ''' the call in the handler.
        ''' </summary>
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.onBeginGetMultiDelivery2Delegate Is Nothing) Then
                Me.onBeginGetMultiDelivery2Delegate = AddressOf Me.OnBeginGetMultiDelivery2
            End If
            If (Me.onEndGetMultiDelivery2Delegate Is Nothing) Then
                Me.onEndGetMultiDelivery2Delegate = AddressOf Me.OnEndGetMultiDelivery2
            End If
            If (Me.onGetMultiDelivery2CompletedDelegate Is Nothing) Then
                Me.onGetMultiDelivery2CompletedDelegate = AddressOf Me.OnGetMultiDelivery2Completed
            End If
            MyBase.InvokeAsync(Me.onBeginGetMultiDelivery2Delegate, New Object() {recId}, Me.onEndGetMultiDelivery2Delegate, Me.onGetMultiDelivery2CompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetDeliveries(ByVal request As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest) As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.GetDeliveries
            ' The caller's GetDeliveriesRequest goes to the channel as built.
            Return MyBase.Channel.GetDeliveries(request)
        End Function
        
        ''' <summary>
        ''' Parameter order differs from the other credentialed operations: recIds comes first, then
        ''' username and password. The reply is an ArrayOfInt.
        ''' </summary>
        Public Function GetDeliveries(ByVal recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal username As String, ByVal password As String) As SMS_SERVICE.Payamak_aria.ArrayOfInt
            ' recIds goes into the body first, then the credentials, matching this method's own
            ' parameter order.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest = New SMS_SERVICE.Payamak_aria.GetDeliveriesRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetDeliveriesRequestBody
            inValue.Body.recIds = recIds
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetDeliveries(inValue)
            ' The ArrayOfInt reply is returned from the body as it came. Nothing here checks its
            ' length against recIds.
            Return retVal.Body.GetDeliveriesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetDeliveries(ByVal request As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetDeliveries
            Return MyBase.Channel.BeginGetDeliveries(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDeliveries(ByVal recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal username As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-member body as the synchronous GetDeliveries, recIds first.
            Dim inValue As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest = New SMS_SERVICE.Payamak_aria.GetDeliveriesRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetDeliveriesRequestBody
            inValue.Body.recIds = recIds
            inValue.Body.username = username
            inValue.Body.password = password
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetDeliveries(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetDeliveries(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetDeliveries
            ' Kept apart by name from the public EndGetDeliveries, which shares its single
            ' IAsyncResult parameter.
            Return MyBase.Channel.EndGetDeliveries(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetDeliveries(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.ArrayOfInt
            Dim retVal As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetDeliveries(result)
            Return retVal.Body.GetDeliveriesResult
        End Function
        
        Private Function OnBeginGetDeliveries(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' recIds is at index 0 and the credentials at 1 and 2, following the order in
            ' GetDeliveriesAsync, not the username-first order used elsewhere.
            Dim recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong = CType(inValues(0),SMS_SERVICE.Payamak_aria.ArrayOfLong)
            Dim username As String = CType(inValues(1),String)
            Dim password As String = CType(inValues(2),String)
            ' Passes the three values in the flattened Begin's order: recIds, then username, then
            ' password.
            Return Me.BeginGetDeliveries(recIds, username, password, callback, asyncState)
        End Function
        
        Private Function OnEndGetDeliveries(ByVal result As System.IAsyncResult) As Object()
            ' Results(0) is the ArrayOfInt from the reply, or Nothing if the body held none.
            Dim retVal As SMS_SERVICE.Payamak_aria.ArrayOfInt = Me.EndGetDeliveries(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetDeliveriesCompleted(ByVal state As Object)
            If (Not (Me.GetDeliveriesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDeliveriesCompleted(Me, New GetDeliveriesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal username As String, ByVal password As String)
            ' Forwards with userState Nothing.
            Me.GetDeliveriesAsync(recIds, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.onBeginGetDeliveriesDelegate Is Nothing) Then
                Me.onBeginGetDeliveriesDelegate = AddressOf Me.OnBeginGetDeliveries
            End If
            If (Me.onEndGetDeliveriesDelegate Is Nothing) Then
                Me.onEndGetDeliveriesDelegate = AddressOf Me.OnEndGetDeliveries
            End If
            If (Me.onGetDeliveriesCompletedDelegate Is Nothing) Then
                Me.onGetDeliveriesCompletedDelegate = AddressOf Me.OnGetDeliveriesCompleted
            End If
            ' Packed as recIds, username, password so that the indexes in OnBeginGetDeliveries
            ' line up.
            MyBase.InvokeAsync(Me.onBeginGetDeliveriesDelegate, New Object() {recIds, username, password}, Me.onEndGetDeliveriesDelegate, Me.onGetDeliveriesCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetInboxCount(ByVal request As SMS_SERVICE.Payamak_aria.GetInboxCountRequest) As SMS_SERVICE.Payamak_aria.GetInboxCountResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.GetInboxCount
            ' The request is forwarded to the channel unchanged.
            Return MyBase.Channel.GetInboxCount(request)
        End Function
        
        ''' <summary>
        ''' isRead is forwarded unchanged in the request body, and the reply is a plain Integer
        ''' count.
        ''' </summary>
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            Dim inValue As SMS_SERVICE.Payamak_aria.GetInboxCountRequest = New SMS_SERVICE.Payamak_aria.GetInboxCountRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetInboxCountRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.isRead = isRead
            Dim retVal As SMS_SERVICE.Payamak_aria.GetInboxCountResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).GetInboxCount(inValue)
            ' GetInboxCountResult comes back as an Integer and is returned unchanged.
            Return retVal.Body.GetInboxCountResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetInboxCount(ByVal request As SMS_SERVICE.Payamak_aria.GetInboxCountRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BeginGetInboxCount
            ' Request-form Begin for GetInboxCount. The channel's IAsyncResult is returned as is.
            Return MyBase.Channel.BeginGetInboxCount(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As SMS_SERVICE.Payamak_aria.GetInboxCountRequest = New SMS_SERVICE.Payamak_aria.GetInboxCountRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.GetInboxCountRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.isRead = isRead
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BeginGetInboxCount(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndGetInboxCount(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetInboxCountResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndGetInboxCount
            ' Named apart from the public EndGetInboxCount, because both take only an
            ' IAsyncResult.
            Return MyBase.Channel.EndGetInboxCount(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetInboxCount(ByVal result As System.IAsyncResult) As Integer
            Dim retVal As SMS_SERVICE.Payamak_aria.GetInboxCountResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndGetInboxCount(result)
            Return retVal.Body.GetInboxCountResult
        End Function
        
        Private Function OnBeginGetInboxCount(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            ' isRead sits at index 2, after the two credentials.
            Dim isRead As Boolean = CType(inValues(2),Boolean)
            ' Forwards to the flattened Begin with ClientBase's callback and state, so
            ' OnEndGetInboxCount runs at completion.
            Return Me.BeginGetInboxCount(username, password, isRead, callback, asyncState)
        End Function
        
        Private Function OnEndGetInboxCount(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer = Me.EndGetInboxCount(result)
            ' Results(0) holds the boxed Integer count.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetInboxCountCompleted(ByVal state As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            If (Me.onBeginGetInboxCountDelegate Is Nothing) Then
                Me.onBeginGetInboxCountDelegate = AddressOf Me.OnBeginGetInboxCount
            End If
            If (Me.onEndGetInboxCountDelegate Is Nothing) Then
                Me.onEndGetInboxCountDelegate = AddressOf Me.OnEndGetInboxCount
            End If
            If (Me.onGetInboxCountCompletedDelegate Is Nothing) Then
                Me.onGetInboxCountCompletedDelegate = AddressOf Me.OnGetInboxCountCompleted
            End If
            ' For example, isRead False is packed as a boxed False at index 2 and read back by
            ' OnBeginGetInboxCount as False.
            MyBase.InvokeAsync(Me.onBeginGetInboxCountDelegate, New Object() {username, password, isRead}, Me.onEndGetInboxCountDelegate, Me.onGetInboxCountCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function getMessages(ByVal request As SMS_SERVICE.Payamak_aria.getMessagesRequest) As SMS_SERVICE.Payamak_aria.getMessagesResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.getMessages
            ' Request passed to the channel untouched, paging values and all.
            Return MyBase.Channel.getMessages(request)
        End Function
        
        ''' <summary>
        ''' location, index and count are forwarded unchanged, and no range check happens on this
        ''' side. The values accepted are whatever the service allows. The reply is a plain
        ''' MessagesBL array rather than a wrapper type.
        ''' </summary>
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As SMS_SERVICE.Payamak_aria.MessagesBL()
            ' Six body members are filled: the credentials first, then location, from, index and
            ' count.
            Dim inValue As SMS_SERVICE.Payamak_aria.getMessagesRequest = New SMS_SERVICE.Payamak_aria.getMessagesRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.getMessagesRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            Dim retVal As SMS_SERVICE.Payamak_aria.getMessagesResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).getMessages(inValue)
            ' Returns the MessagesBL array from the reply body. Nothing here checks its length
            ' against count.
            Return retVal.Body.getMessagesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BegingetMessages(ByVal request As SMS_SERVICE.Payamak_aria.getMessagesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SMS_SERVICE.Payamak_aria.SendSoap.BegingetMessages
            Return MyBase.Channel.BegingetMessages(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-member body as the synchronous getMessages, in the same order.
            Dim inValue As SMS_SERVICE.Payamak_aria.getMessagesRequest = New SMS_SERVICE.Payamak_aria.getMessagesRequest
            inValue.Body = New SMS_SERVICE.Payamak_aria.getMessagesRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            Return CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).BegingetMessages(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Payamak_aria_SendSoap_EndgetMessages(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.getMessagesResponse Implements SMS_SERVICE.Payamak_aria.SendSoap.EndgetMessages
            ' Named apart from the public EndgetMessages, which takes the same IAsyncResult and
            ' returns only the array.
            Return MyBase.Channel.EndgetMessages(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMessages(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.MessagesBL()
            Dim retVal As SMS_SERVICE.Payamak_aria.getMessagesResponse = CType(Me,SMS_SERVICE.Payamak_aria.SendSoap).EndgetMessages(result)
            Return retVal.Body.getMessagesResult
        End Function
        
        ''' <summary>
        ''' Indexes 0 to 5 follow the order in getMessagesAsync: credentials, location, from, index,
        ''' count. Swapping index and count would still compile, since both are Integer, but would
        ''' send each value in the other's place.
        ''' </summary>
        Private Function OnBegingetMessages(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String = CType(inValues(0),String)
            Dim password As String = CType(inValues(1),String)
            Dim location As Integer = CType(inValues(2),Integer)
            Dim from As String = CType(inValues(3),String)
            Dim index As Integer = CType(inValues(4),Integer)
            Dim count As Integer = CType(inValues(5),Integer)
            Return Me.BegingetMessages(username, password, location, from, index, count, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Results(0) holds the MessagesBL array.
        ''' </summary>
        Private Function OnEndgetMessages(ByVal result As System.IAsyncResult) As Object()
            Dim retVal() As SMS_SERVICE.Payamak_aria.MessagesBL = Me.EndgetMessages(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetMessagesCompleted(ByVal state As Object)
            ' getMessages keeps its lowercase name in every form, so the backing field, event and
            ' Async method all start with a lowercase g.
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SMS_SERVICE.Payamak_aria.SendSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.getMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.onBegingetMessagesDelegate Is Nothing) Then
                Me.onBegingetMessagesDelegate = AddressOf Me.OnBegingetMessages
            End If
            If (Me.onEndgetMessagesDelegate Is Nothing) Then
                Me.onEndgetMessagesDelegate = AddressOf Me.OnEndgetMessages
            End If
            If (Me.ongetMessagesCompletedDelegate Is Nothing) Then
                Me.ongetMessagesCompletedDelegate = AddressOf Me.OngetMessagesCompleted
            End If
            ' The six values must stay in the same order that OnBegingetMessages reads them.
            MyBase.InvokeAsync(Me.onBegingetMessagesDelegate, New Object() {username, password, location, from, index, count}, Me.onEndgetMessagesDelegate, Me.ongetMessagesCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
