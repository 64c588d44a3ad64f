' Client-side calls to a SOAP web service, with each remote operation exposed as a blocking method
' and a pair of asynchronous overloads that report back through an event. The blocking form packs
' its arguments into an Object array in declared order and passes it to the base class's Invoke.
' It then casts the first returned slot to the declared result type. The asynchronous form creates
' one completion callback per operation on first use, keeps it in a field for reuse, and passes it
' to InvokeAsync with an optional caller token. When the call finishes, that callback wraps the
' outcome in event arguments and raises the matching event, but only if a handler is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Forwards to the fuller overload with Nothing as userState. Callers that do not need to
        ''' tell concurrent calls apart still get the same request and completion path.
        ''' </summary>
        Public Overloads Sub GetOpChargeAsync(ByVal cCommand As String, ByVal cServername As String, ByVal cusername As String, ByVal cPassword As String, ByVal cdomainname As String, ByVal nPerprice As Integer, ByVal cWebService As String)
            Me.GetOpChargeAsync(cCommand, cServername, cusername, cPassword, cdomainname, nPerprice, cWebService, Nothing)
        End Sub
        
        Public Overloads Sub GetOpChargeAsync(ByVal cCommand As String, ByVal cServername As String, ByVal cusername As String, ByVal cPassword As String, ByVal cdomainname As String, ByVal nPerprice As Integer, ByVal cWebService As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so later calls
            ' reuse it instead of allocating a new one. The check is not locked, so two threads
            ' racing here may each assign one, but both target the same handler.
            If (Me.GetOpChargeOperationCompleted Is Nothing) Then
                Me.GetOpChargeOperationCompleted = AddressOf Me.OnGetOpChargeOperationCompleted
            End If
            ' InvokeAsync returns at once. The array is read by position against the operation's
            ' parameters, so the seven values must stay in this order, with nPerprice boxed as the
            ' sixth. userState comes back untouched in the event's UserState, which lets a handler
            ' match replies to requests.
            Me.InvokeAsync("GetOpCharge", New Object() {cCommand, cServername, cusername, cPassword, cdomainname, nPerprice, cWebService}, Me.GetOpChargeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once the request finishes. It posts the call through the
        ''' synchronization context that was current when InvokeAsync ran, so in a Windows Forms or
        ''' WPF application the handler runs on the thread that started the call.
        ''' </summary>
        Private Sub OnGetOpChargeOperationCompleted(ByVal arg As Object)
            ' GetOpChargeCompletedEvent is the backing field Visual Basic creates for the
            ' GetOpChargeCompleted event. When nobody has subscribed it is Nothing, and the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.GetOpChargeCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object only because of the callback signature.
                ' InvokeAsync supplies an InvokeCompletedEventArgs, so this cast matches what
                ' arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, the exception if the call faulted, the cancel flag and
                ' the caller's token are all passed on. Pulling the reply out of Results is left
                ' to GetOpChargeCompletedEventArgs.
                RaiseEvent GetOpChargeCompleted(Me, New GetOpChargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This attribute drives Invoke: it sets the SOAPAction header and the request and response
        ''' XML namespaces. Literal with Wrapped means the arguments are written as child elements
        ''' of one element named after the operation, with no SOAP encoding type annotations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ViberCheckSend", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ViberCheckSend(ByVal cCommand As String) As String()
            ' Invoke blocks until the reply arrives. It throws a SoapException if the server
            ' returns a fault, or a WebException if the transport fails, and nothing here retries.
            Dim results() As Object = Me.Invoke("ViberCheckSend", New Object() {cCommand})
            ' Slot 0 of the results holds the return value. If it is Nothing, CType passes Nothing
            ' through, so callers should test the array before indexing it.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub ViberCheckSendAsync(ByVal cCommand As String)
            Me.ViberCheckSendAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub ViberCheckSendAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.ViberCheckSendOperationCompleted Is Nothing) Then
                Me.ViberCheckSendOperationCompleted = AddressOf Me.OnViberCheckSendOperationCompleted
            End If
            ' Only the command string is sent. The reply array reaches subscribers through the
            ' typed event arguments built in the completion handler below, not as a return value.
            Me.InvokeAsync("ViberCheckSend", New Object() {cCommand}, Me.ViberCheckSendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished call started by the overloads above, whether it succeeded,
        ''' faulted or was cancelled. Handlers tell the three outcomes apart only by Error and
        ''' Cancelled.
        ''' </summary>
        Private Sub OnViberCheckSendOperationCompleted(ByVal arg As Object)
            If (Not (Me.ViberCheckSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ViberCheckSendCompleted(Me, New ViberCheckSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VibercheckGet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub VibercheckGet(ByVal cCommand As String, ByVal cPara() As String)
            ' The value Invoke returns is discarded because this operation has no reply value, so
            ' success shows only as the absence of an exception. cPara is serialized as a sequence
            ' of string elements in its current order.
            Me.Invoke("VibercheckGet", New Object() {cCommand, cPara})
        End Sub
        
        Public Overloads Sub VibercheckGetAsync(ByVal cCommand As String, ByVal cPara() As String)
            Me.VibercheckGetAsync(cCommand, cPara, Nothing)
        End Sub
        
        Public Overloads Sub VibercheckGetAsync(ByVal cCommand As String, ByVal cPara() As String, ByVal userState As Object)
            If (Me.VibercheckGetOperationCompleted Is Nothing) Then
                Me.VibercheckGetOperationCompleted = AddressOf Me.OnVibercheckGetOperationCompleted
            End If
            Me.InvokeAsync("VibercheckGet", New Object() {cCommand, cPara}, Me.VibercheckGetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' One handler serves every concurrent call of this operation, so the UserState carried
        ''' through is the only way to tell their completions apart.
        ''' </summary>
        Private Sub OnVibercheckGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.VibercheckGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there is nothing for a typed arguments class to expose. The
                ' plain AsyncCompletedEventArgs is raised instead, and invokeArgs.Results is
                ' ignored.
                RaiseEvent VibercheckGetCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ViberGet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ViberGet(ByVal cCommand As String, ByVal cPara() As String)
            ' Takes the same command-plus-array shape as the operation above but is bound to a
            ' different SOAPAction and element name. The two cannot be swapped by changing only
            ' the name string.
            Me.Invoke("ViberGet", New Object() {cCommand, cPara})
        End Sub
        
        Public Overloads Sub ViberGetAsync(ByVal cCommand As String, ByVal cPara() As String)
            Me.ViberGetAsync(cCommand, cPara, Nothing)
        End Sub
        
        Public Overloads Sub ViberGetAsync(ByVal cCommand As String, ByVal cPara() As String, ByVal userState As Object)
            If (Me.ViberGetOperationCompleted Is Nothing) Then
                Me.ViberGetOperationCompleted = AddressOf Me.OnViberGetOperationCompleted
            End If
            Me.InvokeAsync("ViberGet", New Object() {cCommand, cPara}, Me.ViberGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnViberGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ViberGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This plain event argument carries no result, so handlers must inspect Error and
                ' Cancelled themselves to learn whether the call worked.
                RaiseEvent ViberGetCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ViberSend", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ViberSend(ByVal cCommand As String) As String()
            Dim results() As Object = Me.Invoke("ViberSend", New Object() {cCommand})
            ' The cast succeeds only if the reply was deserialized as a string array. Even with
            ' Option Strict Off, a mismatch still throws an InvalidCastException at run time.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub ViberSendAsync(ByVal cCommand As String)
            Me.ViberSendAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub ViberSendAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.ViberSendOperationCompleted Is Nothing) Then
                Me.ViberSendOperationCompleted = AddressOf Me.OnViberSendOperationCompleted
            End If
            ' An exception raised by the service does not come out of this call. It travels later
            ' in the completion event's Error, together with the reply array.
            Me.InvokeAsync("ViberSend", New Object() {cCommand}, Me.ViberSendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' An exception thrown by a subscriber propagates out of this method on the thread that
        ''' runs the callback, not back to the code that started the call.
        ''' </summary>
        Private Sub OnViberSendOperationCompleted(ByVal arg As Object)
            If (Not (Me.ViberSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ViberSendCompleted(Me, New ViberSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Santralreports", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Santralreports(ByVal cCommand As String) As String
            Dim results() As Object = Me.Invoke("Santralreports", New Object() {cCommand})
            ' Unlike the operations above, the reply here is a single string, so slot 0 is cast to
            ' String rather than String().
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SantralreportsAsync(ByVal cCommand As String)
            Me.SantralreportsAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub SantralreportsAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.SantralreportsOperationCompleted Is Nothing) Then
                Me.SantralreportsOperationCompleted = AddressOf Me.OnSantralreportsOperationCompleted
            End If
            ' If the handler is detached before the reply arrives, the guard in the completion
            ' method sees Nothing and raises no event, but the network request still runs to
            ' completion.
            Me.InvokeAsync("Santralreports", New Object() {cCommand}, Me.SantralreportsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSantralreportsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SantralreportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SantralreportsCompleted(Me, New SantralreportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Santralsms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Santralsms(ByVal cCommand As String, ByVal nsantralid As Integer) As String
            ' nsantralid is boxed into the Object array and serialized as an integer element.
            ' Unlike the strings, it cannot be Nothing, so 0 is sent when the caller passes no
            ' real value.
            Dim results() As Object = Me.Invoke("Santralsms", New Object() {cCommand, nsantralid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SantralsmsAsync(ByVal cCommand As String, ByVal nsantralid As Integer)
            Me.SantralsmsAsync(cCommand, nsantralid, Nothing)
        End Sub
        
        Public Overloads Sub SantralsmsAsync(ByVal cCommand As String, ByVal nsantralid As Integer, ByVal userState As Object)
            If (Me.SantralsmsOperationCompleted Is Nothing) Then
                Me.SantralsmsOperationCompleted = AddressOf Me.OnSantralsmsOperationCompleted
            End If
            Me.InvokeAsync("Santralsms", New Object() {cCommand, nsantralid}, Me.SantralsmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSantralsmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SantralsmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SantralsmsCompleted(Me, New SantralsmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagefromServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetMessagefromServer(ByVal cCommand As String)
            ' The call still blocks for the full round trip, yet the caller learns only whether a
            ' fault was thrown.
            Me.Invoke("GetMessagefromServer", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub GetMessagefromServerAsync(ByVal cCommand As String)
            Me.GetMessagefromServerAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub GetMessagefromServerAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetMessagefromServerOperationCompleted Is Nothing) Then
                Me.GetMessagefromServerOperationCompleted = AddressOf Me.OnGetMessagefromServerOperationCompleted
            End If
            Me.InvokeAsync("GetMessagefromServer", New Object() {cCommand}, Me.GetMessagefromServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessagefromServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagefromServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagefromServerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReciveMessagein7array", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReciveMessagein7array(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String) As String()
            ' Seven values are sent in this order, with user name and password first and the
            ' domain fourth. lReceiveAllmsg goes as a Boolean element, and the two date strings
            ' are passed through unparsed, so their format is whatever the service expects.
            Dim results() As Object = Me.Invoke("GetReciveMessagein7array", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetReciveMessagein7arrayAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String)
            Me.GetReciveMessagein7arrayAsync(cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetReciveMessagein7arrayAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllmsg As Boolean, ByVal cDomainName As String, ByVal cFromnumber As String, ByVal cFromDate As String, ByVal cToDate As String, ByVal userState As Object)
            If (Me.GetReciveMessagein7arrayOperationCompleted Is Nothing) Then
                Me.GetReciveMessagein7arrayOperationCompleted = AddressOf Me.OnGetReciveMessagein7arrayOperationCompleted
            End If
            ' The order here must mirror the blocking method exactly, because InvokeAsync resolves
            ' the operation by name and maps array elements to its parameters by position.
            ' Reordering only this array would send values under the wrong element names.
            Me.InvokeAsync("GetReciveMessagein7array", New Object() {cUserName, cPassword, lReceiveAllmsg, cDomainName, cFromnumber, cFromDate, cToDate}, Me.GetReciveMessagein7arrayOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReciveMessagein7arrayOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReciveMessagein7arrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReciveMessagein7arrayCompleted(Me, New GetReciveMessagein7arrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/statecity", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function statecity(ByVal cCoomand As String, ByVal param1 As String) As String()
            ' The first parameter is spelled cCoomand. With wrapped literal style the parameter
            ' name becomes the XML element name in the request, so renaming it, here or in any
            ' other method, changes what the service receives.
            Dim results() As Object = Me.Invoke("statecity", New Object() {cCoomand, param1})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub statecityAsync(ByVal cCoomand As String, ByVal param1 As String)
            Me.statecityAsync(cCoomand, param1, Nothing)
        End Sub
        
        Public Overloads Sub statecityAsync(ByVal cCoomand As String, ByVal param1 As String, ByVal userState As Object)
            If (Me.statecityOperationCompleted Is Nothing) Then
                Me.statecityOperationCompleted = AddressOf Me.OnstatecityOperationCompleted
            End If
            Me.InvokeAsync("statecity", New Object() {cCoomand, param1}, Me.statecityOperationCompleted, userState)
        End Sub
        
        Private Sub OnstatecityOperationCompleted(ByVal arg As Object)
            If (Not (Me.statecityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent statecityCompleted(Me, New statecityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDataSantral", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataSantral(ByVal cCommand As String) As String
            Dim results() As Object = Me.Invoke("GetDataSantral", New Object() {cCommand})
            ' A single string is returned from slot 0. A Nothing reply comes back as Nothing
            ' without an error from the cast.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDataSantralAsync(ByVal cCommand As String)
            Me.GetDataSantralAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub GetDataSantralAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetDataSantralOperationCompleted Is Nothing) Then
                Me.GetDataSantralOperationCompleted = AddressOf Me.OnGetDataSantralOperationCompleted
            End If
            Me.InvokeAsync("GetDataSantral", New Object() {cCommand}, Me.GetDataSantralOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataSantralOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataSantralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataSantralCompleted(Me, New GetDataSantralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetadpR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetadpR(ByVal cCommand As String)
            Me.Invoke("GetadpR", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub GetadpRAsync(ByVal cCommand As String)
            Me.GetadpRAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub GetadpRAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetadpROperationCompleted Is Nothing) Then
                Me.GetadpROperationCompleted = AddressOf Me.OnGetadpROperationCompleted
            End If
            ' The userState object is also the key the base class's CancelAsync uses to find this
            ' pending call. A caller that wants to cancel a specific request must pass its own
            ' distinct object here.
            Me.InvokeAsync("GetadpR", New Object() {cCommand}, Me.GetadpROperationCompleted, userState)
        End Sub
        
        Private Sub OnGetadpROperationCompleted(ByVal arg As Object)
            If (Not (Me.GetadpRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetadpRCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNumber(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String) As String()
            ' Credentials go in domain, user, password order here, unlike
            ' GetReciveMessagein7array, where the user name comes first and the domain fourth.
            ' Mixing the two orders sends values under the wrong elements.
            Dim results() As Object = Me.Invoke("GetNumber", New Object() {cDomainname, cUsername, cpassword})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetNumberAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String)
            Me.GetNumberAsync(cDomainname, cUsername, cpassword, Nothing)
        End Sub
        
        Public Overloads Sub GetNumberAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal userState As Object)
            If (Me.GetNumberOperationCompleted Is Nothing) Then
                Me.GetNumberOperationCompleted = AddressOf Me.OnGetNumberOperationCompleted
            End If
            Me.InvokeAsync("GetNumber", New Object() {cDomainname, cUsername, cpassword}, Me.GetNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNumberCompleted(Me, New GetNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FixSend", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FixSend(ByVal cCommand As String) As Integer
            Dim results() As Object = Me.Invoke("FixSend", New Object() {cCommand})
            ' CType unboxes the Integer reply. If slot 0 were Nothing, the conversion would yield
            ' 0 instead of throwing, so an empty reply would look the same as a zero result.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub FixSendAsync(ByVal cCommand As String)
            Me.FixSendAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub FixSendAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.FixSendOperationCompleted Is Nothing) Then
                Me.FixSendOperationCompleted = AddressOf Me.OnFixSendOperationCompleted
            End If
            Me.InvokeAsync("FixSend", New Object() {cCommand}, Me.FixSendOperationCompleted, userState)
        End Sub
        
        Private Sub OnFixSendOperationCompleted(ByVal arg As Object)
            If (Not (Me.FixSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FixSendCompleted(Me, New FixSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/autorizeasanak", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizeasanak(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String) As Boolean
            Dim results() As Object = Me.Invoke("autorizeasanak", New Object() {cDomainname, cUsername, cpassword})
            ' As with FixSend, a Nothing in slot 0 would convert to False, so an absent reply
            ' reads the same as a refusal.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub autorizeasanakAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String)
            Me.autorizeasanakAsync(cDomainname, cUsername, cpassword, Nothing)
        End Sub
        
        Public Overloads Sub autorizeasanakAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal userState As Object)
            If (Me.autorizeasanakOperationCompleted Is Nothing) Then
                Me.autorizeasanakOperationCompleted = AddressOf Me.OnautorizeasanakOperationCompleted
            End If
            ' The three strings travel in the same domain, user, password order as GetNumber. The
            ' Boolean reply arrives later through autorizeasanakCompletedEventArgs.
            Me.InvokeAsync("autorizeasanak", New Object() {cDomainname, cUsername, cpassword}, Me.autorizeasanakOperationCompleted, userState)
        End Sub
        
        Private Sub OnautorizeasanakOperationCompleted(ByVal arg As Object)
            If (Not (Me.autorizeasanakCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent autorizeasanakCompleted(Me, New autorizeasanakCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/linkphonebook", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function linkphonebook(ByVal naccountusesid As Integer) As String
            ' The only argument is an Integer, boxed into the array, and the reply is one string
            ' taken from slot 0.
            Dim results() As Object = Me.Invoke("linkphonebook", New Object() {naccountusesid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub linkphonebookAsync(ByVal naccountusesid As Integer)
            Me.linkphonebookAsync(naccountusesid, Nothing)
        End Sub
        
        Public Overloads Sub linkphonebookAsync(ByVal naccountusesid As Integer, ByVal userState As Object)
            If (Me.linkphonebookOperationCompleted Is Nothing) Then
                Me.linkphonebookOperationCompleted = AddressOf Me.OnlinkphonebookOperationCompleted
            End If
            Me.InvokeAsync("linkphonebook", New Object() {naccountusesid}, Me.linkphonebookOperationCompleted, userState)
        End Sub
        
        Private Sub OnlinkphonebookOperationCompleted(ByVal arg As Object)
            If (Not (Me.linkphonebookCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent linkphonebookCompleted(Me, New linkphonebookCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkurlvalid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub checkurlvalid(ByVal cCommand As String)
            ' Like GetadpR, this has no result: the call blocks for the round trip and reports
            ' failure only by throwing.
            Me.Invoke("checkurlvalid", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub checkurlvalidAsync(ByVal cCommand As String)
            Me.checkurlvalidAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub checkurlvalidAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.checkurlvalidOperationCompleted Is Nothing) Then
                Me.checkurlvalidOperationCompleted = AddressOf Me.OncheckurlvalidOperationCompleted
            End If
            Me.InvokeAsync("checkurlvalid", New Object() {cCommand}, Me.checkurlvalidOperationCompleted, userState)
        End Sub
        
        Private Sub OncheckurlvalidOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkurlvalidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive only Error, Cancelled and UserState. When Error is Nothing and
                ' Cancelled is False, the service accepted the command.
                RaiseEvent checkurlvalidCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ForgetPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForgetPassword(ByVal cDomainname As String, ByVal cUsername As String, ByVal cMobileno As String) As String
            ' Sends domain, user name and mobile number in that order and returns the single
            ' string reply from slot 0.
            Dim results() As Object = Me.Invoke("ForgetPassword", New Object() {cDomainname, cUsername, cMobileno})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ForgetPasswordAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cMobileno As String)
            Me.ForgetPasswordAsync(cDomainname, cUsername, cMobileno, Nothing)
        End Sub
        
        Public Overloads Sub ForgetPasswordAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cMobileno As String, ByVal userState As Object)
            If (Me.ForgetPasswordOperationCompleted Is Nothing) Then
                Me.ForgetPasswordOperationCompleted = AddressOf Me.OnForgetPasswordOperationCompleted
            End If
            ' The same argument order as the blocking method is kept, so the asynchronous and
            ' blocking forms write identical request bodies.
            Me.InvokeAsync("ForgetPassword", New Object() {cDomainname, cUsername, cMobileno}, Me.ForgetPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnForgetPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.ForgetPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string stays boxed inside Results until
                ' ForgetPasswordCompletedEventArgs reads it.
                RaiseEvent ForgetPasswordCompleted(Me, New ForgetPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
