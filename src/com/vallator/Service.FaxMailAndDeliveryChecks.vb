' Client-side SOAP proxy methods that send fax, SMS delivery-check, matching and mail requests to
' a remote web service over HTTP and return the service's replies. Each remote operation has a
' blocking method that calls Invoke and converts the first element of the result array to its
' return type, plus two async overloads. The shorter async overload forwards Nothing as userState.
' The longer one caches a completion callback in a per-operation field on first use and calls
' InvokeAsync. When a call finishes, the base class runs that callback, which unwraps the
' InvokeCompletedEventArgs and raises the matching Completed event, using a typed args class when
' the operation returns a value. CancelAsync lets callers cancel a pending call by its userState,
' and a private helper tests whether a URL names localhost on a port of 1024 or above.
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
        
        '''<remarks/>
        Private Sub OnDeliveryEvent80OperationCompleted(ByVal arg As Object)
            ' DeliveryEvent80CompletedEvent is the hidden delegate field VB keeps for the
            ' DeliveryEvent80Completed event, so Nothing here means no handler is attached.
            ' RaiseEvent would do nothing in that case anyway; testing first also skips the cast
            ' and the allocation of the event arguments.
            If (Not (Me.DeliveryEvent80CompletedEvent) Is Nothing) Then
                ' The base class hands the callback a plain Object that carries the Error,
                ' Cancelled, UserState and Results of the finished call; the cast throws
                ' InvalidCastException if anything else arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the error, the cancel flag and the user state are forwarded. Results is
                ' dropped, so subscribers get a plain AsyncCompletedEventArgs with no return
                ' value.
                RaiseEvent DeliveryEvent80Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendFax", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFax(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cFaxselect As String, ByVal cFaxnumber As String, ByVal cMobileno As String, ByVal m_SchedulDate As String) As String
            ' Blocks until the reply arrives. The string must equal this method's own name,
            ' because Invoke finds the SOAP metadata by that name, including the action and
            ' namespaces from the attribute above. The seven values are serialized in array order
            ' as child elements named after the parameters, so swapping two entries would put a
            ' value under the wrong element. A SOAP fault or transport failure surfaces as an
            ' exception, not as a result.
            Dim results() As Object = Me.Invoke("SendFax", New Object() {cUserName, cPassword, cDomainname, cFaxselect, cFaxnumber, cMobileno, m_SchedulDate})
            ' Invoke puts the operation's return value first in the array, so element 0 is the
            ' reply string. If the reply has no value, CType gives Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendFaxAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cFaxselect As String, ByVal cFaxnumber As String, ByVal cMobileno As String, ByVal m_SchedulDate As String)
            ' Passing Nothing as userState makes SendFaxCompleted report UserState = Nothing.
            ' Callers that start several SendFax calls at once need the longer overload to tell
            ' the replies apart.
            Me.SendFaxAsync(cUserName, cPassword, cDomainname, cFaxselect, cFaxnumber, cMobileno, m_SchedulDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendFaxAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cFaxselect As String, ByVal cFaxnumber As String, ByVal cMobileno As String, ByVal m_SchedulDate As String, ByVal userState As Object)
            ' The callback delegate is built on first use and kept in SendFaxOperationCompleted,
            ' so later SendFaxAsync calls on this proxy reuse the same instance instead of
            ' allocating a new one.
            If (Me.SendFaxOperationCompleted Is Nothing) Then
                Me.SendFaxOperationCompleted = AddressOf Me.OnSendFaxOperationCompleted
            End If
            ' Returns at once while the request runs in the background.
            ' OnSendFaxOperationCompleted is called when it finishes, through the synchronization
            ' context captured at this call, so a call started on a UI thread completes back on
            ' that thread. userState travels with the call unchanged and is what CancelAsync
            ' matches on.
            Me.InvokeAsync("SendFax", New Object() {cUserName, cPassword, cDomainname, cFaxselect, cFaxnumber, cMobileno, m_SchedulDate}, Me.SendFaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SendFaxAsync; it runs for a call that succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnSendFaxOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless something has subscribed to SendFaxCompleted.
            If (Not (Me.SendFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the operations without a reply, Results is passed along with Error and
                ' Cancelled, so SendFaxCompletedEventArgs can carry the string the service
                ' returned.
                RaiseEvent SendFaxCompleted(Me, New SendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AutoFax", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AutoFax(ByVal nAccountusesid As Integer)
            ' AutoFax returns nothing, so the array from Invoke is ignored and only a thrown
            ' exception tells the caller the call failed. The Integer goes out as an xs:int
            ' element named after the parameter.
            Me.Invoke("AutoFax", New Object() {nAccountusesid})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AutoFaxAsync(ByVal nAccountusesid As Integer)
            ' Forwards with Nothing as userState, so AutoFaxCompleted handlers cannot tell this
            ' call from other AutoFax calls in flight.
            Me.AutoFaxAsync(nAccountusesid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AutoFaxAsync(ByVal nAccountusesid As Integer, ByVal userState As Object)
            ' Testing for Nothing first keeps a single delegate per proxy instance for this
            ' operation; all AutoFaxAsync calls on the same proxy share that field.
            If (Me.AutoFaxOperationCompleted Is Nothing) Then
                Me.AutoFaxOperationCompleted = AddressOf Me.OnAutoFaxOperationCompleted
            End If
            ' The argument array must match the synchronous AutoFax in count and order, because
            ' InvokeAsync serializes it against the same method description, looked up by the name
            ' string.
            Me.InvokeAsync("AutoFax", New Object() {nAccountusesid}, Me.AutoFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoFaxOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event when no code has subscribed to AutoFaxCompleted.
            If (Not (Me.AutoFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AutoFax has no return value, so the event carries only the error, the
                ' cancellation flag and the user state.
                RaiseEvent AutoFaxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FaxTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub FaxTransaction(ByVal nFaxUsesid As Integer)
            ' Sends one Integer and discards the reply, like AutoFax. The parameter name
            ' nFaxUsesid becomes the XML element name in the request, so renaming the parameter
            ' changes what goes on the wire.
            Me.Invoke("FaxTransaction", New Object() {nFaxUsesid})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxTransactionAsync(ByVal nFaxUsesid As Integer)
            ' Nothing as userState, so completions of this form all report the same UserState.
            Me.FaxTransactionAsync(nFaxUsesid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxTransactionAsync(ByVal nFaxUsesid As Integer, ByVal userState As Object)
            ' Builds the FaxTransaction callback only once and caches it for later calls on this
            ' proxy.
            If (Me.FaxTransactionOperationCompleted Is Nothing) Then
                Me.FaxTransactionOperationCompleted = AddressOf Me.OnFaxTransactionOperationCompleted
            End If
            ' Same single-Integer array as the blocking FaxTransaction, so both forms produce the
            ' same request body.
            Me.InvokeAsync("FaxTransaction", New Object() {nFaxUsesid}, Me.FaxTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a FaxTransactionAsync call ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnFaxTransactionOperationCompleted(ByVal arg As Object)
            ' Without subscribers there is nothing to notify, so the callback ends here.
            If (Not (Me.FaxTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to pass on, so the plain AsyncCompletedEventArgs is enough.
                RaiseEvent FaxTransactionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/datagather", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function datagather(ByVal naccountusesid As Integer, ByVal lsms As Boolean) As Boolean
            ' Two values go out in this order: the Integer account id, then the Boolean flag,
            ' which the serializer writes as the xs:boolean text true or false.
            Dim results() As Object = Me.Invoke("datagather", New Object() {naccountusesid, lsms})
            ' With Option Strict Off, this CType goes through the VB runtime conversion, so a
            ' reply with no value becomes False instead of throwing; a real Boolean reply passes
            ' through unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub datagatherAsync(ByVal naccountusesid As Integer, ByVal lsms As Boolean)
            ' Forwards with a Nothing userState, so the datagatherCompleted event reports
            ' UserState = Nothing.
            Me.datagatherAsync(naccountusesid, lsms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub datagatherAsync(ByVal naccountusesid As Integer, ByVal lsms As Boolean, ByVal userState As Object)
            ' One-time creation of the datagather callback delegate, reused by later calls on this
            ' proxy.
            If (Me.datagatherOperationCompleted Is Nothing) Then
                Me.datagatherOperationCompleted = AddressOf Me.OndatagatherOperationCompleted
            End If
            ' The account id and flag are sent in the same order as the blocking form, under the
            ' action name "datagather".
            Me.InvokeAsync("datagather", New Object() {naccountusesid, lsms}, Me.datagatherOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for datagatherAsync.
        ''' </summary>
        Private Sub OndatagatherOperationCompleted(ByVal arg As Object)
            ' Nothing is done when no one listens to datagatherCompleted.
            If (Not (Me.datagatherCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded so datagatherCompletedEventArgs can hold the Boolean reply
                ' next to Error and Cancelled.
                RaiseEvent datagatherCompleted(Me, New datagatherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Matchgraph", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Matchgraph(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal nmatchid As Integer) As String
            ' The argument order here is domain name, user name, password, then the Integer id,
            ' which differs from SendFax. The array must follow Matchgraph's own parameter list,
            ' not another operation's.
            Dim results() As Object = Me.Invoke("Matchgraph", New Object() {cDomainname, cUsername, cpassword, nmatchid})
            ' Element 0 holds the string reply; a reply with no value gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MatchgraphAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal nmatchid As Integer)
            ' Passes Nothing for userState to the five-argument overload.
            Me.MatchgraphAsync(cDomainname, cUsername, cpassword, nmatchid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MatchgraphAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal nmatchid As Integer, ByVal userState As Object)
            ' Lazily sets the Matchgraph completion delegate so it is created at most once per
            ' proxy while the field stays set.
            If (Me.MatchgraphOperationCompleted Is Nothing) Then
                Me.MatchgraphOperationCompleted = AddressOf Me.OnMatchgraphOperationCompleted
            End If
            ' Same four values in the same order as the blocking Matchgraph, so both forms send
            ' identical requests.
            Me.InvokeAsync("Matchgraph", New Object() {cDomainname, cUsername, cpassword, nmatchid}, Me.MatchgraphOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked when a MatchgraphAsync call completes.
        ''' </summary>
        Private Sub OnMatchgraphOperationCompleted(ByVal arg As Object)
            ' Avoids building event arguments when MatchgraphCompleted has no handler.
            If (Not (Me.MatchgraphCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded so the typed args can expose the string reply.
                RaiseEvent MatchgraphCompleted(Me, New MatchgraphCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Match", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Match(ByVal naccountusesid As Long) As Boolean
            ' naccountusesid is a Long here, while other operations take an Integer id of the same
            ' name, so it goes on the wire as xs:long. For example, 3000000000 is accepted by
            ' Match but cannot be passed to datagather, whose Integer tops out at 2147483647.
            Dim results() As Object = Me.Invoke("Match", New Object() {naccountusesid})
            ' A reply with no value converts to False under the runtime conversion, as in
            ' datagather.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MatchAsync(ByVal naccountusesid As Long)
            ' Passes Nothing as userState; the Long id is forwarded unchanged.
            Me.MatchAsync(naccountusesid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MatchAsync(ByVal naccountusesid As Long, ByVal userState As Object)
            ' The Match callback is created once and reused.
            If (Me.MatchOperationCompleted Is Nothing) Then
                Me.MatchOperationCompleted = AddressOf Me.OnMatchOperationCompleted
            End If
            ' The single-element array carries the Long itself, keeping the xs:long encoding of
            ' the blocking form.
            Me.InvokeAsync("Match", New Object() {naccountusesid}, Me.MatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for MatchAsync.
        ''' </summary>
        Private Sub OnMatchOperationCompleted(ByVal arg As Object)
            ' Returns at once when MatchCompleted has no handlers.
            If (Not (Me.MatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean reply travels in Results to MatchCompletedEventArgs.
                RaiseEvent MatchCompleted(Me, New MatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getdelivery1To1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Getdelivery1To1(ByVal cCommand As String, ByVal nTypesms As Integer)
            ' cCommand and nTypesms are sent as given; the proxy checks neither value, and the
            ' service's reply is discarded.
            Me.Invoke("Getdelivery1To1", New Object() {cCommand, nTypesms})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Getdelivery1To1Async(ByVal cCommand As String, ByVal nTypesms As Integer)
            ' Short form: no userState, so the completion cannot be picked out by CancelAsync
            ' through a token of the caller's own.
            Me.Getdelivery1To1Async(cCommand, nTypesms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Getdelivery1To1Async(ByVal cCommand As String, ByVal nTypesms As Integer, ByVal userState As Object)
            ' Lazy one-time setup of the Getdelivery1To1 callback.
            If (Me.Getdelivery1To1OperationCompleted Is Nothing) Then
                Me.Getdelivery1To1OperationCompleted = AddressOf Me.OnGetdelivery1To1OperationCompleted
            End If
            ' Argument order String, then Integer, matching the blocking form.
            Me.InvokeAsync("Getdelivery1To1", New Object() {cCommand, nTypesms}, Me.Getdelivery1To1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a Getdelivery1To1Async call finishes.
        ''' </summary>
        Private Sub OnGetdelivery1To1OperationCompleted(ByVal arg As Object)
            ' Skipped when nothing has subscribed to Getdelivery1To1Completed.
            If (Not (Me.Getdelivery1To1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no reply value, so only the error, the cancel flag and the state are
                ' reported.
                RaiseEvent Getdelivery1To1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckDeliverFromServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDeliverFromServer(ByVal nAccountUsesid As Integer, ByVal ntypeSms As Integer) As String
            ' Among the operations here named for delivery, this is the only one declared as a
            ' Function, so it gives the caller the service's reply string.
            Dim results() As Object = Me.Invoke("CheckDeliverFromServer", New Object() {nAccountUsesid, ntypeSms})
            ' Element 0 is the reply string; a reply with no value yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckDeliverFromServerAsync(ByVal nAccountUsesid As Integer, ByVal ntypeSms As Integer)
            ' Passes Nothing for userState and keeps both Integer arguments in order.
            Me.CheckDeliverFromServerAsync(nAccountUsesid, ntypeSms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckDeliverFromServerAsync(ByVal nAccountUsesid As Integer, ByVal ntypeSms As Integer, ByVal userState As Object)
            ' The callback for this operation is built on first use and cached.
            If (Me.CheckDeliverFromServerOperationCompleted Is Nothing) Then
                Me.CheckDeliverFromServerOperationCompleted = AddressOf Me.OnCheckDeliverFromServerOperationCompleted
            End If
            ' Same two Integers in the same order as the blocking call.
            Me.InvokeAsync("CheckDeliverFromServer", New Object() {nAccountUsesid, ntypeSms}, Me.CheckDeliverFromServerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckDeliverFromServerAsync.
        ''' </summary>
        Private Sub OnCheckDeliverFromServerOperationCompleted(ByVal arg As Object)
            ' Does nothing when CheckDeliverFromServerCompleted has no subscribers.
            If (Not (Me.CheckDeliverFromServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes to the typed args so the string reply reaches the handler.
                RaiseEvent CheckDeliverFromServerCompleted(Me, New CheckDeliverFromServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkSendsmsToServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub checkSendsmsToServer(ByVal cCommand As String, ByVal ndis As Integer)
            ' ndis is the Integer sent second; the reply is discarded, so success is known only by
            ' the absence of an exception.
            Me.Invoke("checkSendsmsToServer", New Object() {cCommand, ndis})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendsmsToServerAsync(ByVal cCommand As String, ByVal ndis As Integer)
            ' Nothing as userState.
            Me.checkSendsmsToServerAsync(cCommand, ndis, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendsmsToServerAsync(ByVal cCommand As String, ByVal ndis As Integer, ByVal userState As Object)
            ' One-time creation of the checkSendsmsToServer callback.
            If (Me.checkSendsmsToServerOperationCompleted Is Nothing) Then
                Me.checkSendsmsToServerOperationCompleted = AddressOf Me.OncheckSendsmsToServerOperationCompleted
            End If
            ' Sends String then Integer, like the blocking form.
            Me.InvokeAsync("checkSendsmsToServer", New Object() {cCommand, ndis}, Me.checkSendsmsToServerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when a checkSendsmsToServerAsync call ends.
        ''' </summary>
        Private Sub OncheckSendsmsToServerOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.checkSendsmsToServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No reply value to forward.
                RaiseEvent checkSendsmsToServerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkSendsmsToServermagfa1To1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub checkSendsmsToServermagfa1To1(ByVal cCommand As String, ByVal cServername As String)
            ' Both arguments are strings here, whereas checkSendsmsToServer sends an Integer
            ' second. The two are separate SOAP actions, not overloads of one operation.
            Me.Invoke("checkSendsmsToServermagfa1To1", New Object() {cCommand, cServername})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendsmsToServermagfa1To1Async(ByVal cCommand As String, ByVal cServername As String)
            ' Forwards with Nothing as userState.
            Me.checkSendsmsToServermagfa1To1Async(cCommand, cServername, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendsmsToServermagfa1To1Async(ByVal cCommand As String, ByVal cServername As String, ByVal userState As Object)
            ' The delegate for this operation is created once and cached in its own field,
            ' separate from checkSendsmsToServer's.
            If (Me.checkSendsmsToServermagfa1To1OperationCompleted Is Nothing) Then
                Me.checkSendsmsToServermagfa1To1OperationCompleted = AddressOf Me.OncheckSendsmsToServermagfa1To1OperationCompleted
            End If
            ' Two strings in the same order as the blocking form.
            Me.InvokeAsync("checkSendsmsToServermagfa1To1", New Object() {cCommand, cServername}, Me.checkSendsmsToServermagfa1To1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for checkSendsmsToServermagfa1To1Async.
        ''' </summary>
        Private Sub OncheckSendsmsToServermagfa1To1OperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.checkSendsmsToServermagfa1To1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void operation, so plain AsyncCompletedEventArgs.
                RaiseEvent checkSendsmsToServermagfa1To1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRealDelivey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckRealDelivey(ByVal cCommand As String, ByVal ntypesms As Integer)
            ' String then Integer, no reply; the action name in the attribute, not the argument
            ' shape, decides which service operation handles the call.
            Me.Invoke("CheckRealDelivey", New Object() {cCommand, ntypesms})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyAsync(ByVal cCommand As String, ByVal ntypesms As Integer)
            ' Nothing userState.
            Me.CheckRealDeliveyAsync(cCommand, ntypesms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyAsync(ByVal cCommand As String, ByVal ntypesms As Integer, ByVal userState As Object)
            ' Lazy creation of the CheckRealDelivey callback.
            If (Me.CheckRealDeliveyOperationCompleted Is Nothing) Then
                Me.CheckRealDeliveyOperationCompleted = AddressOf Me.OnCheckRealDeliveyOperationCompleted
            End If
            ' Same arguments and order as the blocking form.
            Me.InvokeAsync("CheckRealDelivey", New Object() {cCommand, ntypesms}, Me.CheckRealDeliveyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when CheckRealDeliveyAsync completes.
        ''' </summary>
        Private Sub OnCheckRealDeliveyOperationCompleted(ByVal arg As Object)
            ' Nothing to raise without subscribers.
            If (Not (Me.CheckRealDeliveyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No reply value is forwarded.
                RaiseEvent CheckRealDeliveyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRealDeliveyfortelegram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckRealDeliveyfortelegram(ByVal cCommand As String, ByVal ntypesms As Integer)
            ' Same argument shape as CheckRealDelivey (String, then Integer) but a different SOAP
            ' action, so the service treats it as a separate operation.
            Me.Invoke("CheckRealDeliveyfortelegram", New Object() {cCommand, ntypesms})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyfortelegramAsync(ByVal cCommand As String, ByVal ntypesms As Integer)
            ' Short overload passing Nothing as userState.
            Me.CheckRealDeliveyfortelegramAsync(cCommand, ntypesms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyfortelegramAsync(ByVal cCommand As String, ByVal ntypesms As Integer, ByVal userState As Object)
            ' Callback built once and reused.
            If (Me.CheckRealDeliveyfortelegramOperationCompleted Is Nothing) Then
                Me.CheckRealDeliveyfortelegramOperationCompleted = AddressOf Me.OnCheckRealDeliveyfortelegramOperationCompleted
            End If
            ' The values and their order match the blocking form.
            Me.InvokeAsync("CheckRealDeliveyfortelegram", New Object() {cCommand, ntypesms}, Me.CheckRealDeliveyfortelegramOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckRealDeliveyfortelegramAsync.
        ''' </summary>
        Private Sub OnCheckRealDeliveyfortelegramOperationCompleted(ByVal arg As Object)
            ' Skipped when no one listens.
            If (Not (Me.CheckRealDeliveyfortelegramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void reply, so only error, cancel flag and state go to handlers.
                RaiseEvent CheckRealDeliveyfortelegramCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRealDeliveyAuto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckRealDeliveyAuto(ByVal cCommand As String, ByVal ldelegate As Boolean)
            ' The second argument is a Boolean, sent as xs:boolean, rather than the Integer the
            ' other CheckRealDelivey operations take.
            Me.Invoke("CheckRealDeliveyAuto", New Object() {cCommand, ldelegate})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyAutoAsync(ByVal cCommand As String, ByVal ldelegate As Boolean)
            ' Passes Nothing as userState.
            Me.CheckRealDeliveyAutoAsync(cCommand, ldelegate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDeliveyAutoAsync(ByVal cCommand As String, ByVal ldelegate As Boolean, ByVal userState As Object)
            ' One cached delegate for this operation per proxy instance.
            If (Me.CheckRealDeliveyAutoOperationCompleted Is Nothing) Then
                Me.CheckRealDeliveyAutoOperationCompleted = AddressOf Me.OnCheckRealDeliveyAutoOperationCompleted
            End If
            ' String then Boolean, as in the blocking form.
            Me.InvokeAsync("CheckRealDeliveyAuto", New Object() {cCommand, ldelegate}, Me.CheckRealDeliveyAutoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when CheckRealDeliveyAutoAsync ends.
        ''' </summary>
        Private Sub OnCheckRealDeliveyAutoOperationCompleted(ByVal arg As Object)
            ' Returns without work when CheckRealDeliveyAutoCompleted has no handler.
            If (Not (Me.CheckRealDeliveyAutoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No reply value to forward.
                RaiseEvent CheckRealDeliveyAutoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRealDelivey2000", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckRealDelivey2000(ByVal cCommand As String, ByVal csmsserver As String, ByVal ldelegate As Boolean)
            ' Three values in the order String, String, Boolean; the array must match the method's
            ' parameter list in count, order and type.
            Me.Invoke("CheckRealDelivey2000", New Object() {cCommand, csmsserver, ldelegate})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDelivey2000Async(ByVal cCommand As String, ByVal csmsserver As String, ByVal ldelegate As Boolean)
            ' Nothing as userState, with the three arguments forwarded unchanged.
            Me.CheckRealDelivey2000Async(cCommand, csmsserver, ldelegate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRealDelivey2000Async(ByVal cCommand As String, ByVal csmsserver As String, ByVal ldelegate As Boolean, ByVal userState As Object)
            ' Lazily caches the CheckRealDelivey2000 callback.
            If (Me.CheckRealDelivey2000OperationCompleted Is Nothing) Then
                Me.CheckRealDelivey2000OperationCompleted = AddressOf Me.OnCheckRealDelivey2000OperationCompleted
            End If
            ' Same three-element array as the blocking call.
            Me.InvokeAsync("CheckRealDelivey2000", New Object() {cCommand, csmsserver, ldelegate}, Me.CheckRealDelivey2000OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckRealDelivey2000Async.
        ''' </summary>
        Private Sub OnCheckRealDelivey2000OperationCompleted(ByVal arg As Object)
            ' Skipped without subscribers.
            If (Not (Me.CheckRealDelivey2000CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void operation, so plain AsyncCompletedEventArgs.
                RaiseEvent CheckRealDelivey2000Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkSendTimerSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub checkSendTimerSms()
            ' New Object(-1) {} declares an upper bound of -1, which makes an array with zero
            ' elements. The operation takes no parameters, so the request body holds only the
            ' empty wrapper element.
            Me.Invoke("checkSendTimerSms", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendTimerSmsAsync()
            ' Passing Nothing picks the one-argument overload, whose single parameter is the
            ' Object userState.
            Me.checkSendTimerSmsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSendTimerSmsAsync(ByVal userState As Object)
            ' The callback is created on first use and reused.
            If (Me.checkSendTimerSmsOperationCompleted Is Nothing) Then
                Me.checkSendTimerSmsOperationCompleted = AddressOf Me.OncheckSendTimerSmsOperationCompleted
            End If
            ' The same zero-length array as the blocking form, since there is nothing to send.
            Me.InvokeAsync("checkSendTimerSms", New Object(-1) {}, Me.checkSendTimerSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when checkSendTimerSmsAsync finishes.
        ''' </summary>
        Private Sub OncheckSendTimerSmsOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.checkSendTimerSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No reply value to pass on.
                RaiseEvent checkSendTimerSmsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/automailanswer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub automailanswer(ByVal nAccountusesid As Integer)
            ' Sends the Integer account id and waits; no value comes back.
            Me.Invoke("automailanswer", New Object() {nAccountusesid})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub automailanswerAsync(ByVal nAccountusesid As Integer)
            ' Forwards with Nothing as userState.
            Me.automailanswerAsync(nAccountusesid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub automailanswerAsync(ByVal nAccountusesid As Integer, ByVal userState As Object)
            ' One-time setup of the automailanswer callback.
            If (Me.automailanswerOperationCompleted Is Nothing) Then
                Me.automailanswerOperationCompleted = AddressOf Me.OnautomailanswerOperationCompleted
            End If
            ' Same single Integer as the blocking form.
            Me.InvokeAsync("automailanswer", New Object() {nAccountusesid}, Me.automailanswerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for automailanswerAsync.
        ''' </summary>
        Private Sub OnautomailanswerOperationCompleted(ByVal arg As Object)
            ' Skipped when automailanswerCompleted has no handlers.
            If (Not (Me.automailanswerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void operation, so only error, cancel flag and state are reported.
                RaiseEvent automailanswerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Sendmailtoserver", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sendmailtoserver(ByVal nSendmailid As Long) As Boolean
            ' nSendmailid is a Long, sent as xs:long; the Boolean reply comes back in element 0.
            Dim results() As Object = Me.Invoke("Sendmailtoserver", New Object() {nSendmailid})
            ' A reply with no value converts to False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendmailtoserverAsync(ByVal nSendmailid As Long)
            ' Passes Nothing as userState.
            Me.SendmailtoserverAsync(nSendmailid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendmailtoserverAsync(ByVal nSendmailid As Long, ByVal userState As Object)
            ' The Sendmailtoserver callback is built once.
            If (Me.SendmailtoserverOperationCompleted Is Nothing) Then
                Me.SendmailtoserverOperationCompleted = AddressOf Me.OnSendmailtoserverOperationCompleted
            End If
            ' The Long id is sent alone, as in the blocking form.
            Me.InvokeAsync("Sendmailtoserver", New Object() {nSendmailid}, Me.SendmailtoserverOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSendmailtoserverOperationCompleted(ByVal arg As Object)
            ' Does nothing when SendmailtoserverCompleted has no subscribers.
            If (Not (Me.SendmailtoserverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded so the Boolean reply reaches the typed args.
                RaiseEvent SendmailtoserverCompleted(Me, New SendmailtoserverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/createsubjectemail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function createsubjectemail(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cFrom As String, ByVal cSendername As String, ByVal csubject As String, ByVal cBody As String) As String
            ' Seven strings with the body last. The body goes into one SOAP element, and
            ' XmlSerializer escapes characters such as < and & so they arrive as written.
            Dim results() As Object = Me.Invoke("createsubjectemail", New Object() {cUsername, cpassword, cDomainname, cFrom, cSendername, csubject, cBody})
            ' Element 0 is the string reply, or Nothing if the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub createsubjectemailAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cFrom As String, ByVal cSendername As String, ByVal csubject As String, ByVal cBody As String)
            ' Forwards all seven strings with Nothing as userState.
            Me.createsubjectemailAsync(cUsername, cpassword, cDomainname, cFrom, cSendername, csubject, cBody, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub createsubjectemailAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cFrom As String, ByVal cSendername As String, ByVal csubject As String, ByVal cBody As String, ByVal userState As Object)
            ' Lazy, one-time creation of the createsubjectemail callback.
            If (Me.createsubjectemailOperationCompleted Is Nothing) Then
                Me.createsubjectemailOperationCompleted = AddressOf Me.OncreatesubjectemailOperationCompleted
            End If
            ' The order must stay user name, password, domain, from, sender name, subject, body,
            ' as in the blocking form.
            Me.InvokeAsync("createsubjectemail", New Object() {cUsername, cpassword, cDomainname, cFrom, cSendername, csubject, cBody}, Me.createsubjectemailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when createsubjectemailAsync completes.
        ''' </summary>
        Private Sub OncreatesubjectemailOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.createsubjectemailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes to the typed args so handlers can read the string reply.
                RaiseEvent createsubjectemailCompleted(Me, New createsubjectemailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getemailsubject", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getemailsubject(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String) As System.Data.DataTable
            ' Like ReceiveSms, the result is a DataTable sent as an inline schema and a diffgram.
            Dim results() As Object = Me.Invoke("getemailsubject", New Object() {cUsername, cpassword, cDomainname})
            ' A direct conversion to DataTable: a reply with no value comes back as Nothing, and
            ' reading Rows on it would throw NullReferenceException.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getemailsubjectAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String)
            ' Passes Nothing as userState.
            Me.getemailsubjectAsync(cUsername, cpassword, cDomainname, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getemailsubjectAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal userState As Object)
            ' The getemailsubject callback is created once and cached.
            If (Me.getemailsubjectOperationCompleted Is Nothing) Then
                Me.getemailsubjectOperationCompleted = AddressOf Me.OngetemailsubjectOperationCompleted
            End If
            ' Same three credentials in the same order as the blocking form.
            Me.InvokeAsync("getemailsubject", New Object() {cUsername, cpassword, cDomainname}, Me.getemailsubjectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for getemailsubjectAsync.
        ''' </summary>
        Private Sub OngetemailsubjectOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing to do.
            If (Not (Me.getemailsubjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the deserialized DataTable to getemailsubjectCompletedEventArgs.
                RaiseEvent getemailsubjectCompleted(Me, New getemailsubjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Sendmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sendmail(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cSendername As String, ByVal cTo As String, ByVal csubject As String, ByVal nSendmailid As Long) As Boolean
            ' Seven values with a Long mail id last. cTo sits between cSendername and csubject,
            ' which differs from createsubjectemail's order, so the two arrays cannot be built the
            ' same way.
            Dim results() As Object = Me.Invoke("Sendmail", New Object() {cUsername, cpassword, cDomainname, cSendername, cTo, csubject, nSendmailid})
            ' A reply with no value yields False under the runtime conversion.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendmailAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cSendername As String, ByVal cTo As String, ByVal csubject As String, ByVal nSendmailid As Long)
            ' Forwards with Nothing as userState.
            Me.SendmailAsync(cUsername, cpassword, cDomainname, cSendername, cTo, csubject, nSendmailid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendmailAsync(ByVal cUsername As String, ByVal cpassword As String, ByVal cDomainname As String, ByVal cSendername As String, ByVal cTo As String, ByVal csubject As String, ByVal nSendmailid As Long, ByVal userState As Object)
            ' Lazily caches the Sendmail callback.
            If (Me.SendmailOperationCompleted Is Nothing) Then
                Me.SendmailOperationCompleted = AddressOf Me.OnSendmailOperationCompleted
            End If
            ' Same seven values in the same order as the blocking Sendmail.
            Me.InvokeAsync("Sendmail", New Object() {cUsername, cpassword, cDomainname, cSendername, cTo, csubject, nSendmailid}, Me.SendmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when SendmailAsync ends.
        ''' </summary>
        Private Sub OnSendmailOperationCompleted(ByVal arg As Object)
            ' Skipped without handlers.
            If (Not (Me.SendmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean reply travels in Results to SendmailCompletedEventArgs.
                RaiseEvent SendmailCompleted(Me, New SendmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Divertsms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Divertsms(ByVal nAccountusesid As Integer)
            ' Sends the Integer account id and waits; there is no return value.
            Me.Invoke("Divertsms", New Object() {nAccountusesid})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DivertsmsAsync(ByVal nAccountusesid As Integer)
            ' Passes Nothing as userState.
            Me.DivertsmsAsync(nAccountusesid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DivertsmsAsync(ByVal nAccountusesid As Integer, ByVal userState As Object)
            ' The Divertsms callback is built once per proxy.
            If (Me.DivertsmsOperationCompleted Is Nothing) Then
                Me.DivertsmsOperationCompleted = AddressOf Me.OnDivertsmsOperationCompleted
            End If
            ' The same single-Integer array as the blocking form.
            Me.InvokeAsync("Divertsms", New Object() {nAccountusesid}, Me.DivertsmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for DivertsmsAsync.
        ''' </summary>
        Private Sub OnDivertsmsOperationCompleted(ByVal arg As Object)
            ' Returns at once when DivertsmsCompleted has no subscribers.
            If (Not (Me.DivertsmsCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always passing InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No return value, so plain AsyncCompletedEventArgs, as for AutoFax.
                RaiseEvent DivertsmsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' HttpWebClientProtocol declares CancelAsync as Protected, and Shadows republishes it
            ' as Public here. Callers cancel a pending call by passing the same userState object
            ' they gave to one of the Async methods. A cancelled call still reaches its completion
            ' callback, with Cancelled set to True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether url names a service on this machine: the host must be spelled localhost,
        ''' in any letter case, with a port of 1024 or more.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any Uri parsing
            ' is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, so anything
            ' past the guard above must be an absolute URI.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other URI, including localhost on a port below 1024, falls through to False.
            Return false
        End Function
        
    End Class
    
End Namespace
