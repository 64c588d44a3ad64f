' Client-side SOAP calls to a remote SMS service: sending single and batched messages, querying
' delivery status, reading and deleting received messages, and account tasks such as changing a
' password or reading user info. Each operation follows one pattern. A blocking function passes
' its operation name and an argument array to the inherited Invoke and casts element 0 of the
' reply. An Async overload without userState forwards Nothing. An Async overload with userState
' caches a callback delegate in a per-operation field and calls InvokeAsync, whose private
' OnXxxOperationCompleted callback wraps the framework's InvokeCompletedEventArgs in the
' operation's own args type and raises the matching Completed event. The delegate fields and
' Completed events are state on the Service instance, so all async calls of one operation share
' one callback and one set of subscribers.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts a SendSmsShort call without blocking the caller. userState comes back unchanged
        ''' in the completed event args, so a caller with several calls in flight can tell the
        ''' replies apart. It is also the key that the inherited CancelAsync uses to cancel one
        ''' pending call.
        ''' </summary>
        Public Overloads Sub SendSmsShortAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cDomainname As String, ByVal userState As Object)
            ' The callback delegate is built on first use and kept in the field, so later calls
            ' reuse the same delegate instead of allocating a new one each time.
            If (Me.SendSmsShortOperationCompleted Is Nothing) Then
                Me.SendSmsShortOperationCompleted = AddressOf Me.OnSendSmsShortOperationCompleted
            End If
            ' InvokeAsync returns at once. The framework later posts the cached callback through
            ' the synchronization context captured at this point, so in a UI application the
            ' Completed event runs on the thread that started the call.
            Me.InvokeAsync("SendSmsShort", New Object() {cUserName, cPassword, cBody, cSmsnumber, cDomainname}, Me.SendSmsShortOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished SendSmsShort call, whether it succeeded, failed or was
        ''' cancelled. arg is the InvokeCompletedEventArgs the framework built for that call, which
        ''' is why the direct CType below is used.
        ''' </summary>
        Private Sub OnSendSmsShortOperationCompleted(ByVal arg As Object)
            ' SendSmsShortCompletedEvent is the hidden delegate field VB creates behind the
            ' SendSmsShortCompleted event. Is binds tighter than Not, so the test reads as Not
            ' (field Is Nothing) and skips building event args when nobody has subscribed.
            If (Not (Me.SendSmsShortCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args. A SOAP fault or transport failure arrives in Error instead of being
                ' thrown, so handlers must look at it before using any result.
                RaiseEvent SendSmsShortCompleted(Me, New SendSmsShortCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute maps this call to a document/literal, wrapped SOAP message. The first
        ''' argument becomes the SOAPAction, and each parameter becomes a child element, named after
        ''' the VB parameter, inside a SendSms wrapper in the request namespace. Renaming a
        ''' parameter therefore changes the element name on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function SendSms(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String) As String
            ' The Integer arguments are boxed into the Object array. Invoke serializes every entry
            ' in order, sends the request and blocks until the reply is parsed or a SoapException
            ' is thrown for a fault.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime})
            ' results holds the return value first, followed by any ByRef values. This operation
            ' has no ByRef values, so element 0 is the string reply. If element 0 is Nothing, the
            ' cast yields Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Because this overload forwards Nothing as userState, completions from two overlapping
        ''' calls started through it carry the same state and cannot be told apart in the handler.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String)
            Me.SendSmsAsync(cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime, Nothing)
        End Sub
        
        Public Overloads Sub SendSmsAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String, ByVal userState As Object)
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' All fourteen values are sent exactly as given. The proxy parses and validates no
            ' string or number, so their formats and ranges are whatever the service accepts.
            Me.InvokeAsync("SendSms", New Object() {cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the SendSmsShort callback. The string reply is read by handlers from
        ''' SendSmsCompletedEventArgs, not returned by this method.
        ''' </summary>
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error travel with the results, so one event reports success,
                ' failure and cancellation alike.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckFeeSms sends a string array and gets a string array back. In the wrapped request,
        ''' the array becomes a single cSystemChecker element holding one child element per string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckFeeSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckFeeSms(ByVal cSystemChecker As String()) As String()
            ' The array is wrapped in a one-element Object array so that Invoke sees it as one
            ' parameter. Passing the String() directly would be taken, through array covariance,
            ' as the whole argument list, with each string as a separate parameter.
            Dim results() As Object = Me.Invoke("CheckFeeSms", New Object() {cSystemChecker})
            ' Element 0 is the deserialized string array, returned without any copy or length
            ' check.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub CheckFeeSmsAsync(ByVal cSystemChecker As String())
            Me.CheckFeeSmsAsync(cSystemChecker, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate and InvokeAsync steps as the other operations. Only the
        ''' operation name and the single array argument differ.
        ''' </summary>
        Public Overloads Sub CheckFeeSmsAsync(ByVal cSystemChecker As String(), ByVal userState As Object)
            If (Me.CheckFeeSmsOperationCompleted Is Nothing) Then
                Me.CheckFeeSmsOperationCompleted = AddressOf Me.OnCheckFeeSmsOperationCompleted
            End If
            Me.InvokeAsync("CheckFeeSms", New Object() {cSystemChecker}, Me.CheckFeeSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckFeeSmsOperationCompleted(ByVal arg As Object)
            ' Nothing is built unless a handler is attached to CheckFeeSmsCompleted.
            If (Not (Me.CheckFeeSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckFeeSmsCompleted(Me, New CheckFeeSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a batch in one request. aBody, aMobileno, aGetid, aCMessage, aFromNumber,
        ''' atypeUnicodemessage and am_SchedulDate are separate arrays, while nTypeSent, nSpeedsms
        ''' and nPeriodmin apply to the whole call. The proxy does not check that the arrays have
        ''' equal lengths, so any pairing by index is left to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms1To1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms1To1(ByVal cDomainname As String, ByVal cUserName As String, ByVal cPassword As String, ByVal aBody() As String, ByVal aMobileno() As String, ByVal aGetid() As Long, ByVal aCMessage() As Integer, ByVal aFromNumber() As String, ByVal atypeUnicodemessage() As Integer, ByVal am_SchedulDate() As String, ByVal nTypeSent As Integer, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer) As Long()
            ' Each array argument occupies one slot of the Object array. With the wrapped style,
            ' each array is written as its own element named after the parameter, with one child
            ' per entry.
            Dim results() As Object = Me.Invoke("SendSms1To1", New Object() {cDomainname, cUserName, cPassword, aBody, aMobileno, aGetid, aCMessage, aFromNumber, atypeUnicodemessage, am_SchedulDate, nTypeSent, nSpeedsms, nPeriodmin})
            ' The reply is a Long array, returned as received. Its length is not compared with the
            ' input arrays here.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendSms1To1Async(ByVal cDomainname As String, ByVal cUserName As String, ByVal cPassword As String, ByVal aBody() As String, ByVal aMobileno() As String, ByVal aGetid() As Long, ByVal aCMessage() As Integer, ByVal aFromNumber() As String, ByVal atypeUnicodemessage() As Integer, ByVal am_SchedulDate() As String, ByVal nTypeSent As Integer, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer)
            ' Forwards with Nothing as userState. The seven arrays are passed by reference to the
            ' same objects, so changing them before the request is serialized would change what is
            ' sent.
            Me.SendSms1To1Async(cDomainname, cUserName, cPassword, aBody, aMobileno, aGetid, aCMessage, aFromNumber, atypeUnicodemessage, am_SchedulDate, nTypeSent, nSpeedsms, nPeriodmin, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors the blocking SendSms1To1 but returns immediately; the Long array result is read
        ''' from the completed event args.
        ''' </summary>
        Public Overloads Sub SendSms1To1Async(ByVal cDomainname As String, ByVal cUserName As String, ByVal cPassword As String, ByVal aBody() As String, ByVal aMobileno() As String, ByVal aGetid() As Long, ByVal aCMessage() As Integer, ByVal aFromNumber() As String, ByVal atypeUnicodemessage() As Integer, ByVal am_SchedulDate() As String, ByVal nTypeSent As Integer, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal userState As Object)
            If (Me.SendSms1To1OperationCompleted Is Nothing) Then
                Me.SendSms1To1OperationCompleted = AddressOf Me.OnSendSms1To1OperationCompleted
            End If
            ' The argument order here must stay identical to the blocking version, because both
            ' map onto the same SendSms1To1 request elements.
            Me.InvokeAsync("SendSms1To1", New Object() {cDomainname, cUserName, cPassword, aBody, aMobileno, aGetid, aCMessage, aFromNumber, atypeUnicodemessage, am_SchedulDate, nTypeSent, nSpeedsms, nPeriodmin}, Me.SendSms1To1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendSms1To1Completed only when someone is subscribed, wrapping the framework's
        ''' results for that event.
        ''' </summary>
        Private Sub OnSendSms1To1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSms1To1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSms1To1Completed(Me, New SendSms1To1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks for delivery information for the ids in aSid. The string array reply comes back as
        ''' received, with no check that its length matches aSid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal cUserName As String, ByVal cPassword As String, ByVal aSid() As String) As String()
            ' The credentials come first and aSid is the third entry, in the order of the request
            ' elements.
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {cUserName, cPassword, aSid})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDeliveryAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal aSid() As String)
            Me.GetDeliveryAsync(cUserName, cPassword, aSid, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the other operations, userState is returned in GetDeliveryCompletedEventArgs and
        ''' is the handle for CancelAsync.
        ''' </summary>
        Public Overloads Sub GetDeliveryAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal aSid() As String, ByVal userState As Object)
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            ' The same cached callback serves every GetDeliveryAsync call on this instance.
            Me.InvokeAsync("GetDelivery", New Object() {cUserName, cPassword, aSid}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            ' Checks the hidden event field so that no args object is allocated when
            ' GetDeliveryCompleted has no subscribers.
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The outcome of a password change is known only from the returned string, or from a
        ''' SoapException thrown by Invoke when the service answers with a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangePassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(ByVal cUserName As String, ByVal cPassword As String, ByVal cNewPassword As String, ByVal cDomainName As String) As String
            ' Current and new password are sent as two separate elements, in this order, followed
            ' by the domain name.
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {cUserName, cPassword, cNewPassword, cDomainName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ChangePasswordAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cNewPassword As String, ByVal cDomainName As String)
            Me.ChangePasswordAsync(cUserName, cPassword, cNewPassword, cDomainName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of ChangePassword; its string reply is delivered through
        ''' ChangePasswordCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ChangePasswordAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cNewPassword As String, ByVal cDomainName As String, ByVal userState As Object)
            If (Me.ChangePasswordOperationCompleted Is Nothing) Then
                Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
            End If
            Me.InvokeAsync("ChangePassword", New Object() {cUserName, cPassword, cNewPassword, cDomainName}, Me.ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
            ' ChangePasswordCompleted fires only when at least one handler is attached at the
            ' moment the call completes.
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetuserInfo returns a string array; the proxy assigns no meaning to its positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetuserInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetuserInfo(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String) As String()
            ' Three string arguments, packed in the order of the request elements.
            Dim results() As Object = Me.Invoke("GetuserInfo", New Object() {cUserName, cPassword, cDomainName})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetuserInfoAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String)
            Me.GetuserInfoAsync(cUserName, cPassword, cDomainName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other operations, keyed to GetuserInfo.
        ''' </summary>
        Public Overloads Sub GetuserInfoAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String, ByVal userState As Object)
            If (Me.GetuserInfoOperationCompleted Is Nothing) Then
                Me.GetuserInfoOperationCompleted = AddressOf Me.OnGetuserInfoOperationCompleted
            End If
            Me.InvokeAsync("GetuserInfo", New Object() {cUserName, cPassword, cDomainName}, Me.GetuserInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetuserInfoOperationCompleted(ByVal arg As Object)
            ' Builds GetuserInfoCompletedEventArgs from the framework's results only if a handler
            ' exists.
            If (Not (Me.GetuserInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetuserInfoCompleted(Me, New GetuserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lReturnSid is a Boolean that XmlSerializer writes as an xsd boolean element. The other
        ''' arguments are strings sent unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveryWithGetid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveryWithGetid(ByVal cUserName As String, ByVal cPassword As String, ByVal cGetid As String, ByVal lReturnSid As Boolean, ByVal cDomainname As String) As String()
            ' The Boolean is boxed into the Object array along with the strings, in parameter
            ' order.
            Dim results() As Object = Me.Invoke("GetDeliveryWithGetid", New Object() {cUserName, cPassword, cGetid, lReturnSid, cDomainname})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDeliveryWithGetidAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cGetid As String, ByVal lReturnSid As Boolean, ByVal cDomainname As String)
            Me.GetDeliveryWithGetidAsync(cUserName, cPassword, cGetid, lReturnSid, cDomainname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetDeliveryWithGetid asynchronously. Overlapping calls share one callback, so
        ''' only userState distinguishes them.
        ''' </summary>
        Public Overloads Sub GetDeliveryWithGetidAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cGetid As String, ByVal lReturnSid As Boolean, ByVal cDomainname As String, ByVal userState As Object)
            If (Me.GetDeliveryWithGetidOperationCompleted Is Nothing) Then
                Me.GetDeliveryWithGetidOperationCompleted = AddressOf Me.OnGetDeliveryWithGetidOperationCompleted
            End If
            Me.InvokeAsync("GetDeliveryWithGetid", New Object() {cUserName, cPassword, cGetid, lReturnSid, cDomainname}, Me.GetDeliveryWithGetidOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryWithGetidOperationCompleted(ByVal arg As Object)
            ' Skips wrapping the results when nobody listens for GetDeliveryWithGetidCompleted.
            If (Not (Me.GetDeliveryWithGetidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryWithGetidCompleted(Me, New GetDeliveryWithGetidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five arrays are ByRef. Whatever they hold on entry is sent with the request, and
        ''' after the reply each is replaced by the matching array the service returns. This is a
        ''' Sub with no return value, so the ByRef values start at results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceivesmsLowLevel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReceivesmsLowLevel(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByRef aBody() As String, ByRef aMobileno() As String, ByRef aMessageid() As Long, ByRef aReceivedate() As String, ByRef afromnumber() As String)
            ' The arrays are included in the request as well as the scalar arguments, so their
            ' entry values also reach the service.
            Dim results() As Object = Me.Invoke("ReceivesmsLowLevel", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, aBody, aMobileno, aMessageid, aReceivedate, afromnumber})
            ' Reassigning the ByRef parameters is what makes the reply visible in the caller's
            ' variables. The order of these five casts must match the order of the ByRef
            ' parameters in the signature.
            aBody = CType(results(0),String())
            aMobileno = CType(results(1),String())
            aMessageid = CType(results(2),Long())
            aReceivedate = CType(results(3),String())
            afromnumber = CType(results(4),String())
        End Sub
        
        ''' <summary>
        ''' In the async overloads the arrays are ByVal, so the caller's variables are never
        ''' updated. The received arrays are reached only through the completed event args.
        ''' </summary>
        Public Overloads Sub ReceivesmsLowLevelAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal aBody() As String, ByVal aMobileno() As String, ByVal aMessageid() As Long, ByVal aReceivedate() As String, ByVal afromnumber() As String)
            Me.ReceivesmsLowLevelAsync(cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, aBody, aMobileno, aMessageid, aReceivedate, afromnumber, Nothing)
        End Sub
        
        Public Overloads Sub ReceivesmsLowLevelAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal aBody() As String, ByVal aMobileno() As String, ByVal aMessageid() As Long, ByVal aReceivedate() As String, ByVal afromnumber() As String, ByVal userState As Object)
            If (Me.ReceivesmsLowLevelOperationCompleted Is Nothing) Then
                Me.ReceivesmsLowLevelOperationCompleted = AddressOf Me.OnReceivesmsLowLevelOperationCompleted
            End If
            ' The ten values are sent in the same order as the blocking call, so both variants
            ' produce the same request.
            Me.InvokeAsync("ReceivesmsLowLevel", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, aBody, aMobileno, aMessageid, aReceivedate, afromnumber}, Me.ReceivesmsLowLevelOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceivesmsLowLevelOperationCompleted(ByVal arg As Object)
            ' ReceivesmsLowLevelCompleted receives all the reply arrays at once through its args
            ' type.
            If (Not (Me.ReceivesmsLowLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceivesmsLowLevelCompleted(Me, New ReceivesmsLowLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is deserialized into a System.Data.DataTable. Its columns come from the schema
        ''' the service sends with the table, not from this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceiveSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceiveSms(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String) As System.Data.DataTable
            ' cFromDate and cToDate are passed as plain strings; no date parsing or checking
            ' happens here.
            Dim results() As Object = Me.Invoke("ReceiveSms", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ReceiveSmsAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String)
            Me.ReceiveSmsAsync(cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of ReceiveSms; the DataTable arrives through
        ''' ReceiveSmsCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ReceiveSmsAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String, ByVal userState As Object)
            If (Me.ReceiveSmsOperationCompleted Is Nothing) Then
                Me.ReceiveSmsOperationCompleted = AddressOf Me.OnReceiveSmsOperationCompleted
            End If
            Me.InvokeAsync("ReceiveSms", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate}, Me.ReceiveSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceiveSmsOperationCompleted(ByVal arg As Object)
            ' Only raises ReceiveSmsCompleted if a handler has been attached.
            If (Not (Me.ReceiveSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceiveSmsCompleted(Me, New ReceiveSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes its ids as a Long array, the same element type ReceivesmsLowLevel returns in
        ''' aMessageid. The reply is a string array returned as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteReceivedMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteReceivedMessages(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String, ByVal nMessageIds() As Long) As String()
            ' nMessageIds fills a single slot, so the whole array is serialized as one wrapped
            ' element.
            Dim results() As Object = Me.Invoke("DeleteReceivedMessages", New Object() {cUserName, cPassword, cDomainName, nMessageIds})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub DeleteReceivedMessagesAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String, ByVal nMessageIds() As Long)
            Me.DeleteReceivedMessagesAsync(cUserName, cPassword, cDomainName, nMessageIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and InvokeAsync sequence, bound to DeleteReceivedMessages.
        ''' </summary>
        Public Overloads Sub DeleteReceivedMessagesAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainName As String, ByVal nMessageIds() As Long, ByVal userState As Object)
            If (Me.DeleteReceivedMessagesOperationCompleted Is Nothing) Then
                Me.DeleteReceivedMessagesOperationCompleted = AddressOf Me.OnDeleteReceivedMessagesOperationCompleted
            End If
            Me.InvokeAsync("DeleteReceivedMessages", New Object() {cUserName, cPassword, cDomainName, nMessageIds}, Me.DeleteReceivedMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReceivedMessagesOperationCompleted(ByVal arg As Object)
            ' Avoids building DeleteReceivedMessagesCompletedEventArgs when nobody is subscribed.
            If (Not (Me.DeleteReceivedMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReceivedMessagesCompleted(Me, New DeleteReceivedMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the same first five kinds of values as ReceiveSms (user name, password, Boolean
        ''' flag, domain name, number) and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangeReceiveNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangeReceiveNo(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromNumber As String) As String
            ' The Boolean flag is boxed alongside the strings in the order of the request
            ' elements.
            Dim results() As Object = Me.Invoke("ChangeReceiveNo", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ChangeReceiveNoAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromNumber As String)
            Me.ChangeReceiveNoAsync(cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of ChangeReceiveNo; the string reply comes through its completed event
        ''' args.
        ''' </summary>
        Public Overloads Sub ChangeReceiveNoAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromNumber As String, ByVal userState As Object)
            If (Me.ChangeReceiveNoOperationCompleted Is Nothing) Then
                Me.ChangeReceiveNoOperationCompleted = AddressOf Me.OnChangeReceiveNoOperationCompleted
            End If
            Me.InvokeAsync("ChangeReceiveNo", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromNumber}, Me.ChangeReceiveNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangeReceiveNoOperationCompleted(ByVal arg As Object)
            ' Raises ChangeReceiveNoCompleted only when subscribed.
            If (Not (Me.ChangeReceiveNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangeReceiveNoCompleted(Me, New ChangeReceiveNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single Integer and no credentials. Like every blocking call here, it holds the
        ''' calling thread until the reply arrives or the inherited Timeout expires (100,000 ms
        ''' unless changed).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SmsTrySendToServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SmsTrySendToServer(ByVal naccountUsesid As Integer) As String
            ' The Integer is boxed into a one-element Object array.
            Dim results() As Object = Me.Invoke("SmsTrySendToServer", New Object() {naccountUsesid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SmsTrySendToServerAsync(ByVal naccountUsesid As Integer)
            Me.SmsTrySendToServerAsync(naccountUsesid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts SmsTrySendToServer without blocking, reusing the cached callback.
        ''' </summary>
        Public Overloads Sub SmsTrySendToServerAsync(ByVal naccountUsesid As Integer, ByVal userState As Object)
            If (Me.SmsTrySendToServerOperationCompleted Is Nothing) Then
                Me.SmsTrySendToServerOperationCompleted = AddressOf Me.OnSmsTrySendToServerOperationCompleted
            End If
            Me.InvokeAsync("SmsTrySendToServer", New Object() {naccountUsesid}, Me.SmsTrySendToServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSmsTrySendToServerOperationCompleted(ByVal arg As Object)
            ' Raises SmsTrySendToServerCompleted with the string reply wrapped in its args type.
            If (Not (Me.SmsTrySendToServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SmsTrySendToServerCompleted(Me, New SmsTrySendToServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has no parameters, so its wrapped request is an empty
        ''' SmsTrySendToServer1To1 element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SmsTrySendToServer1To1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SmsTrySendToServer1To1() As String
            ' New Object(-1) {} has upper bound -1, which makes it a zero-length array. Invoke
            ' still needs an array, so an empty one represents the empty parameter list.
            Dim results() As Object = Me.Invoke("SmsTrySendToServer1To1", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SmsTrySendToServer1To1Async()
            ' Forwards Nothing as userState, so overlapping calls started here cannot be
            ' distinguished in the handler.
            Me.SmsTrySendToServer1To1Async(Nothing)
        End Sub
        
        Public Overloads Sub SmsTrySendToServer1To1Async(ByVal userState As Object)
            If (Me.SmsTrySendToServer1To1OperationCompleted Is Nothing) Then
                Me.SmsTrySendToServer1To1OperationCompleted = AddressOf Me.OnSmsTrySendToServer1To1OperationCompleted
            End If
            ' Uses the same empty-array form as the blocking call for the missing arguments.
            Me.InvokeAsync("SmsTrySendToServer1To1", New Object(-1) {}, Me.SmsTrySendToServer1To1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSmsTrySendToServer1To1OperationCompleted(ByVal arg As Object)
            ' Wraps the results in SmsTrySendToServer1To1CompletedEventArgs only if a handler is
            ' attached.
            If (Not (Me.SmsTrySendToServer1To1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SmsTrySendToServer1To1Completed(Me, New SmsTrySendToServer1To1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Long array of ids and returns an Integer array. The reply's entries are not
        ''' paired with longid or checked for length here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageDelivery1to1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageDelivery1to1(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal longid() As Long) As Integer()
            ' longid takes one slot after the three strings, so the array is serialized as a
            ' single wrapped element.
            Dim results() As Object = Me.Invoke("GetMessageDelivery1to1", New Object() {cUserName, cPassword, cDomainname, longid})
            ' Element 0 is cast straight to Integer() and returned as received.
            Return CType(results(0),Integer())
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as userState, so the completion
        ''' cannot be matched to this particular call by its state.
        ''' </summary>
        Public Overloads Sub GetMessageDelivery1to1Async(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal longid() As Long)
            Me.GetMessageDelivery1to1Async(cUserName, cPassword, cDomainname, longid, Nothing)
        End Sub
        
    End Class
    
End Namespace
