' Exposes the operations of a remote SOAP web service as typed Visual Basic calls on the partial
' Service class, which builds on SoapHttpClientProtocol and takes its endpoint from the base
' class's Url property. Most operations appear three ways. A blocking method passes its arguments
' to Invoke and casts the first element of the returned array. An Async overload only forwards
' Nothing as userState. A second Async overload stores a completion callback in a per-operation
' field on first use and hands the arguments to InvokeAsync. When an asynchronous call finishes,
' the matching private On...OperationCompleted handler turns the library's
' InvokeCompletedEventArgs into that operation's Completed event, so callers must subscribe before
' starting the call to see its outcome.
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
        ''' The attribute sets the SOAPAction header and the request and response namespaces.
        ''' Wrapped literal style puts the arguments inside an element named after the operation,
        ''' with each child named after the Visual Basic parameter, so renaming a parameter changes
        ''' the XML element the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/chargeuser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function chargeuser(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal cUsercharge As String, ByVal nCharge As Long, ByVal cDesCharge As String) As String
            ' Invoke matches this array to the method's parameters by position, so the order must
            ' follow the signature. Swapping two String entries such as cUsername and cpassword
            ' would still compile and would send each value under the other's element.
            Dim results() As Object = Me.Invoke("chargeuser", New Object() {cDomainname, cUsername, cpassword, cUsercharge, nCharge, cDesCharge})
            ' Element zero of the result array holds the operation's return value. If the response
            ' carries no value, results(0) is Nothing and the String returned is Nothing too, not
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions from several calls made through this
        ''' overload cannot be told apart by their UserState.
        ''' </summary>
        Public Overloads Sub chargeuserAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal cUsercharge As String, ByVal nCharge As Long, ByVal cDesCharge As String)
            Me.chargeuserAsync(cDomainname, cUsername, cpassword, cUsercharge, nCharge, cDesCharge, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. userState comes back unchanged as UserState in the
        ''' completion event arguments, which lets a caller match completions to requests when
        ''' several run at once.
        ''' </summary>
        Public Overloads Sub chargeuserAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cpassword As String, ByVal cUsercharge As String, ByVal nCharge As Long, ByVal cDesCharge As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then kept in the field, so later
            ' calls reuse the same instance instead of building one each time.
            If (Me.chargeuserOperationCompleted Is Nothing) Then
                Me.chargeuserOperationCompleted = AddressOf Me.OnchargeuserOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response, a fault or a cancellation arrives,
            ' the base class runs the stored callback through the synchronization context captured
            ' at this call, so in a UI application the handler runs on the calling thread.
            Me.InvokeAsync("chargeuser", New Object() {cDomainname, cUsername, cpassword, cUsercharge, nCharge, cDesCharge}, Me.chargeuserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class, carrying the results array,
        ''' any error, the cancelled flag and the caller's userState.
        ''' </summary>
        Private Sub OnchargeuserOperationCompleted(ByVal arg As Object)
            ' With no subscriber to chargeuserCompleted, the outcome, including any error, is
            ' dropped without notice.
            If (Not (Me.chargeuserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is handed on so the event arguments can expose the
                ' return value next to the error and cancellation state; nothing is thrown on this
                ' path.
                RaiseEvent chargeuserCompleted(Me, New chargeuserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes one cCommand argument and has no return value, so a caller learns
        ''' only whether the call finished without a SOAP fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsAsanak", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetSmsAsanak(ByVal cCommand As String)
            ' A SOAP fault from the server surfaces as a SoapException thrown by Invoke. The
            ' returned array is ignored because the operation declares no result.
            Me.Invoke("GetSmsAsanak", New Object() {cCommand})
        End Sub
        
        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSmsAsanakAsync(ByVal cCommand As String)
            Me.GetSmsAsanakAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field, so completions of GetSmsAsanak are routed only to
        ''' OnGetSmsAsanakOperationCompleted and never to another operation's handler.
        ''' </summary>
        Public Overloads Sub GetSmsAsanakAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetSmsAsanakOperationCompleted Is Nothing) Then
                Me.GetSmsAsanakOperationCompleted = AddressOf Me.OnGetSmsAsanakOperationCompleted
            End If
            Me.InvokeAsync("GetSmsAsanak", New Object() {cCommand}, Me.GetSmsAsanakOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetSmsAsanak; it fires the event only when GetSmsAsanakCompleted
        ''' has subscribers.
        ''' </summary>
        Private Sub OnGetSmsAsanakOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsAsanakCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation has no return value, so a plain AsyncCompletedEventArgs is raised
                ' with only the error, the cancelled flag and userState, and invokeArgs.Results is
                ' not passed on.
                RaiseEvent GetSmsAsanakCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetSmsAsanak, with one cCommand argument and no return value, but with its
        ''' own SOAPAction, so the server treats it as a distinct operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetsmsRahyabDll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetsmsRahyabDll(ByVal cCommand As String)
            ' Any exception from Invoke propagates straight to the caller; no result is read.
            Me.Invoke("GetsmsRahyabDll", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub GetsmsRahyabDllAsync(ByVal cCommand As String)
            Me.GetsmsRahyabDllAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState other than Nothing must not belong to a call that is still pending on this
        ''' proxy, because the base class keeps pending calls keyed by it and rejects a duplicate.
        ''' </summary>
        Public Overloads Sub GetsmsRahyabDllAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetsmsRahyabDllOperationCompleted Is Nothing) Then
                Me.GetsmsRahyabDllOperationCompleted = AddressOf Me.OnGetsmsRahyabDllOperationCompleted
            End If
            Me.InvokeAsync("GetsmsRahyabDll", New Object() {cCommand}, Me.GetsmsRahyabDllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the finished GetsmsRahyabDll call to its event, or drops it when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetsmsRahyabDllOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetsmsRahyabDllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancellation and userState are reported, since a void operation has
                ' no results to expose.
                RaiseEvent GetsmsRahyabDllCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two String arrays, cValues and cDatas, beside an Integer typeodata. Under literal
        ''' serialization each array is written as one element holding a child per item, and the
        ''' reply is a String array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SantralConfig", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SantralConfig(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cCommand As String, ByVal typeodata As Integer, ByVal cValues() As String, ByVal cDatas() As String) As String()
            ' The seven entries follow the signature. The two arrays sit at indices 5 and 6 as
            ' single objects rather than being spread into the argument list.
            Dim results() As Object = Me.Invoke("SantralConfig", New Object() {cUSername, cPassword, cDomainname, cCommand, typeodata, cValues, cDatas})
            ' The cast yields the String array from the reply. Callers should check for Nothing
            ' and for zero length before indexing it.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards to the eight-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SantralConfigAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cCommand As String, ByVal typeodata As Integer, ByVal cValues() As String, ByVal cDatas() As String)
            Me.SantralConfigAsync(cUSername, cPassword, cDomainname, cCommand, typeodata, cValues, cDatas, Nothing)
        End Sub
        
        Public Overloads Sub SantralConfigAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cCommand As String, ByVal typeodata As Integer, ByVal cValues() As String, ByVal cDatas() As String, ByVal userState As Object)
            If (Me.SantralConfigOperationCompleted Is Nothing) Then
                Me.SantralConfigOperationCompleted = AddressOf Me.OnSantralConfigOperationCompleted
            End If
            ' The argument array must match the one built by SantralConfig, with the same seven
            ' entries in the same order, since both feed the same operation.
            Me.InvokeAsync("SantralConfig", New Object() {cUSername, cPassword, cDomainname, cCommand, typeodata, cValues, cDatas}, Me.SantralConfigOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data for SantralConfig into SantralConfigCompleted.
        ''' </summary>
        Private Sub OnSantralConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.SantralConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole so the typed event arguments can return the String array
                ' the server produced.
                RaiseEvent SantralConfigCompleted(Me, New SantralConfigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four strings go in and one string comes out. cData travels as the text of a single
        ''' element, so XML special characters in it are escaped by the serializer and need no
        ''' manual encoding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SantralData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SantralData(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cData As String) As String
            Dim results() As Object = Me.Invoke("SantralData", New Object() {cUSername, cPassword, cDomainname, cData})
            ' As with the other string results, a reply with no value gives Nothing here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SantralDataAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cData As String)
            Me.SantralDataAsync(cUSername, cPassword, cDomainname, cData, Nothing)
        End Sub
        
        Public Overloads Sub SantralDataAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cData As String, ByVal userState As Object)
            If (Me.SantralDataOperationCompleted Is Nothing) Then
                Me.SantralDataOperationCompleted = AddressOf Me.OnSantralDataOperationCompleted
            End If
            ' The entries are cUSername, cPassword, cDomainname and cData, in signature order;
            ' their element names keep the exact casing of the parameters, because XML names are
            ' case-sensitive.
            Me.InvokeAsync("SantralData", New Object() {cUSername, cPassword, cDomainname, cData}, Me.SantralDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSantralDataOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when nobody listens to SantralDataCompleted.
            If (Not (Me.SantralDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SantralDataCompleted(Me, New SantralDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lActivationType is a Boolean and goes over the wire as xs:boolean text, true or false;
        ''' cSerial is sent as plain string content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateCentral", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateCentral(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cSerial As String, ByVal lActivationType As Boolean) As String
            ' Five entries in signature order, ending with the Boolean flag as a boxed value.
            Dim results() As Object = Me.Invoke("ActivateCentral", New Object() {cUSername, cPassword, cDomainname, cSerial, lActivationType})
            ' Element zero holds the server's String reply, or Nothing if the response had none.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActivateCentralAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cSerial As String, ByVal lActivationType As Boolean)
            Me.ActivateCentralAsync(cUSername, cPassword, cDomainname, cSerial, lActivationType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is set once per proxy instance, and every ActivateCentralAsync call
        ''' on the instance shares it.
        ''' </summary>
        Public Overloads Sub ActivateCentralAsync(ByVal cUSername As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal cSerial As String, ByVal lActivationType As Boolean, ByVal userState As Object)
            If (Me.ActivateCentralOperationCompleted Is Nothing) Then
                Me.ActivateCentralOperationCompleted = AddressOf Me.OnActivateCentralOperationCompleted
            End If
            ' Returns before the server answers; the outcome arrives only through
            ' ActivateCentralCompleted.
            Me.InvokeAsync("ActivateCentral", New Object() {cUSername, cPassword, cDomainname, cSerial, lActivationType}, Me.ActivateCentralOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateCentralOperationCompleted(ByVal arg As Object)
            ' No subscriber means the activation result and any error are discarded.
            If (Not (Me.ActivateCentralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateCentralCompleted(Me, New ActivateCentralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' nservice, nSmsServerid and naccountid are Integer and are serialized as xs:int, so the
        ''' server contract and this signature must change together if wider values are ever needed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MoneybacktoUseraccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoneybacktoUseraccount(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer, ByVal naccountid As Integer) As String
            ' Four entries: the command string followed by the three Integer identifiers, in
            ' signature order.
            Dim results() As Object = Me.Invoke("MoneybacktoUseraccount", New Object() {cCommand, nservice, nSmsServerid, naccountid})
            ' Element zero holds the String reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MoneybacktoUseraccountAsync(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer, ByVal naccountid As Integer)
            Me.MoneybacktoUseraccountAsync(cCommand, nservice, nSmsServerid, naccountid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other operations, with a field dedicated to
        ''' MoneybacktoUseraccount.
        ''' </summary>
        Public Overloads Sub MoneybacktoUseraccountAsync(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer, ByVal naccountid As Integer, ByVal userState As Object)
            If (Me.MoneybacktoUseraccountOperationCompleted Is Nothing) Then
                Me.MoneybacktoUseraccountOperationCompleted = AddressOf Me.OnMoneybacktoUseraccountOperationCompleted
            End If
            ' The argument array mirrors the synchronous call exactly, so both paths send
            ' identical requests.
            Me.InvokeAsync("MoneybacktoUseraccount", New Object() {cCommand, nservice, nSmsServerid, naccountid}, Me.MoneybacktoUseraccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnMoneybacktoUseraccountOperationCompleted(ByVal arg As Object)
            ' Raises MoneybacktoUseraccountCompleted only when a handler is attached.
            If (Not (Me.MoneybacktoUseraccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MoneybacktoUseraccountCompleted(Me, New MoneybacktoUseraccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns nothing, so the request body is only the empty wrapper
        ''' element for telegramonoff.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/telegramonoff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub telegramonoff()
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 gives 0
            ' elements, matching the empty parameter list.
            Me.Invoke("telegramonoff", New Object(-1) {})
        End Sub
        
        Public Overloads Sub telegramonoffAsync()
            Me.telegramonoffAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With no arguments to pass, only the callback and userState vary between calls.
        ''' </summary>
        Public Overloads Sub telegramonoffAsync(ByVal userState As Object)
            If (Me.telegramonoffOperationCompleted Is Nothing) Then
                Me.telegramonoffOperationCompleted = AddressOf Me.OntelegramonoffOperationCompleted
            End If
            ' The same zero-length argument array is used for the asynchronous request.
            Me.InvokeAsync("telegramonoff", New Object(-1) {}, Me.telegramonoffOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for telegramonoff; the result is not examined because the operation
        ''' has none.
        ''' </summary>
        Private Sub OntelegramonoffOperationCompleted(ByVal arg As Object)
            If (Not (Me.telegramonoffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is enough, since there is no return value to
                ' carry.
                RaiseEvent telegramonoffCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same first three arguments as MoneybacktoUseraccount, but has no naccountid
        ''' and no return value, so success shows only as the absence of an exception or of an error
        ''' in the completion event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MoneybacktoUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MoneybacktoUser(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer)
            ' Three entries in signature order; the response content is not read.
            Me.Invoke("MoneybacktoUser", New Object() {cCommand, nservice, nSmsServerid})
        End Sub
        
        Public Overloads Sub MoneybacktoUserAsync(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer)
            Me.MoneybacktoUserAsync(cCommand, nservice, nSmsServerid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own callback field, separate from MoneybacktoUseraccount, so the two
        ''' operations' completions never cross.
        ''' </summary>
        Public Overloads Sub MoneybacktoUserAsync(ByVal cCommand As String, ByVal nservice As Integer, ByVal nSmsServerid As Integer, ByVal userState As Object)
            If (Me.MoneybacktoUserOperationCompleted Is Nothing) Then
                Me.MoneybacktoUserOperationCompleted = AddressOf Me.OnMoneybacktoUserOperationCompleted
            End If
            Me.InvokeAsync("MoneybacktoUser", New Object() {cCommand, nservice, nSmsServerid}, Me.MoneybacktoUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports completion through MoneybacktoUserCompleted when a handler exists.
        ''' </summary>
        Private Sub OnMoneybacktoUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoneybacktoUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MoneybacktoUserCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cXMLS is sent as ordinary string content, so any markup it contains is escaped into text
        ''' rather than embedded as XML elements in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WriteXMLS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteXMLS(ByVal cXMLS As String) As String
            Dim results() As Object = Me.Invoke("WriteXMLS", New Object() {cXMLS})
            ' Element zero holds the String reply from WriteXMLS.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub WriteXMLSAsync(ByVal cXMLS As String)
            Me.WriteXMLSAsync(cXMLS, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the WriteXMLS callback, then starts the request with the single string
        ''' argument.
        ''' </summary>
        Public Overloads Sub WriteXMLSAsync(ByVal cXMLS As String, ByVal userState As Object)
            If (Me.WriteXMLSOperationCompleted Is Nothing) Then
                Me.WriteXMLSOperationCompleted = AddressOf Me.OnWriteXMLSOperationCompleted
            End If
            Me.InvokeAsync("WriteXMLS", New Object() {cXMLS}, Me.WriteXMLSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds WriteXMLSCompletedEventArgs from the results so subscribers can read the reply
        ''' string.
        ''' </summary>
        Private Sub OnWriteXMLSOperationCompleted(ByVal arg As Object)
            If (Not (Me.WriteXMLSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WriteXMLSCompleted(Me, New WriteXMLSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an Integer decoded from the reply's xs:int element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KillProccess", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KillProccess(ByVal cCommand As String) As Integer
            Dim results() As Object = Me.Invoke("KillProccess", New Object() {cCommand})
            ' CType on an Object holding Nothing gives 0 for Integer, so a reply with no value
            ' reads the same as a real 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub KillProccessAsync(ByVal cCommand As String)
            Me.KillProccessAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState other than Nothing lets the caller match this call's completion to its
        ''' request.
        ''' </summary>
        Public Overloads Sub KillProccessAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.KillProccessOperationCompleted Is Nothing) Then
                Me.KillProccessOperationCompleted = AddressOf Me.OnKillProccessOperationCompleted
            End If
            Me.InvokeAsync("KillProccess", New Object() {cCommand}, Me.KillProccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnKillProccessOperationCompleted(ByVal arg As Object)
            ' KillProccessCompleted receives the results array so its arguments can expose the
            ' Integer reply.
            If (Not (Me.KillProccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KillProccessCompleted(Me, New KillProccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless operation that returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkSendEmailToServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkSendEmailToServer() As Boolean
            Dim results() As Object = Me.Invoke("checkSendEmailToServer", New Object(-1) {})
            ' Converting Nothing to Boolean gives False, so False covers both a false reply and a
            ' reply without a value.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub checkSendEmailToServerAsync()
            Me.checkSendEmailToServerAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts checkSendEmailToServer in the background; the Boolean comes back through
        ''' checkSendEmailToServerCompleted.
        ''' </summary>
        Public Overloads Sub checkSendEmailToServerAsync(ByVal userState As Object)
            If (Me.checkSendEmailToServerOperationCompleted Is Nothing) Then
                Me.checkSendEmailToServerOperationCompleted = AddressOf Me.OncheckSendEmailToServerOperationCompleted
            End If
            ' The empty argument array again reflects the operation's empty parameter list.
            Me.InvokeAsync("checkSendEmailToServer", New Object(-1) {}, Me.checkSendEmailToServerOperationCompleted, userState)
        End Sub
        
        Private Sub OncheckSendEmailToServerOperationCompleted(ByVal arg As Object)
            ' Drops the result when checkSendEmailToServerCompleted has no subscribers.
            If (Not (Me.checkSendEmailToServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkSendEmailToServerCompleted(Me, New checkSendEmailToServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as checkSendEmailToServer: no arguments and a Boolean reply, under its own
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetEmails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEmails() As Boolean
            Dim results() As Object = Me.Invoke("GetEmails", New Object(-1) {})
            ' As with the other Boolean operation, a missing value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetEmailsAsync()
            Me.GetEmailsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is shared by every GetEmailsAsync call on this instance and is
        ''' created only once.
        ''' </summary>
        Public Overloads Sub GetEmailsAsync(ByVal userState As Object)
            If (Me.GetEmailsOperationCompleted Is Nothing) Then
                Me.GetEmailsOperationCompleted = AddressOf Me.OnGetEmailsOperationCompleted
            End If
            Me.InvokeAsync("GetEmails", New Object(-1) {}, Me.GetEmailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the results array to GetEmailsCompletedEventArgs so subscribers can read the
        ''' Boolean.
        ''' </summary>
        Private Sub OnGetEmailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEmailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEmailsCompleted(Me, New GetEmailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has sixteen parameters. nRandomList, npro and nbank are Long (xs:long), nCMessage,
        ''' nSpeedsms and nPeriodmin are Integer, and the schedule and time values are plain strings
        ''' whose format is left to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendArea", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArea(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal nRandomList As Long, ByVal nCMessage As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal npro As Long, ByVal careacode As String, ByVal cfilter As String, ByVal nbank As Long, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cStartTime As String, ByVal cEndTime As String) As String
            ' Sixteen entries, indices 0 to 15, must follow the signature exactly. Each string
            ' position takes its element name from the parameter at the same index, so misplacing
            ' one entry mislabels every value it displaces.
            Dim results() As Object = Me.Invoke("SendArea", New Object() {cUserName, cPassword, cBody, nRandomList, nCMessage, m_SchedulDate, cDomainname, cFromNumber, npro, careacode, cfilter, nbank, nSpeedsms, nPeriodmin, cStartTime, cEndTime})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all sixteen arguments plus Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub SendAreaAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal nRandomList As Long, ByVal nCMessage As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal npro As Long, ByVal careacode As String, ByVal cfilter As String, ByVal nbank As Long, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cStartTime As String, ByVal cEndTime As String)
            Me.SendAreaAsync(cUserName, cPassword, cBody, nRandomList, nCMessage, m_SchedulDate, cDomainname, cFromNumber, npro, careacode, cfilter, nbank, nSpeedsms, nPeriodmin, cStartTime, cEndTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full asynchronous overload; userState is the seventeenth argument and is not sent to
        ''' the server.
        ''' </summary>
        Public Overloads Sub SendAreaAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal nRandomList As Long, ByVal nCMessage As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal npro As Long, ByVal careacode As String, ByVal cfilter As String, ByVal nbank As Long, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cStartTime As String, ByVal cEndTime As String, ByVal userState As Object)
            If (Me.SendAreaOperationCompleted Is Nothing) Then
                Me.SendAreaOperationCompleted = AddressOf Me.OnSendAreaOperationCompleted
            End If
            ' The argument array repeats SendArea's sixteen entries in the same order, so the
            ' asynchronous request matches the blocking one.
            Me.InvokeAsync("SendArea", New Object() {cUserName, cPassword, cBody, nRandomList, nCMessage, m_SchedulDate, cDomainname, cFromNumber, npro, careacode, cfilter, nbank, nSpeedsms, nPeriodmin, cStartTime, cEndTime}, Me.SendAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendAreaOperationCompleted(ByVal arg As Object)
            ' Raises SendAreaCompleted with the String reply when a handler is attached.
            If (Not (Me.SendAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendAreaCompleted(Me, New SendAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' logo and image are marked base64Binary, so the byte arrays travel as base64 text: every
        ''' 3 bytes become 4 characters, and a 30,000-byte image adds about 40,000 characters to the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMMS(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String, ByVal title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal logo() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal image() As Byte) As String
            ' Seventeen entries in signature order, with the two byte arrays last at indices 15
            ' and 16.
            Dim results() As Object = Me.Invoke("SendMMS", New Object() {cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime, title, logo, image})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' These overloads carry no XmlElement attributes, but InvokeAsync looks up the operation
        ''' by the name SendMMS and serializes with the attributed synchronous method's description,
        ''' so base64 encoding still applies.
        ''' </summary>
        Public Overloads Sub SendMMSAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String, ByVal title As String, ByVal logo() As Byte, ByVal image() As Byte)
            Me.SendMMSAsync(cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime, title, logo, image, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full asynchronous overload for SendMMS; it takes the same seventeen values plus
        ''' userState.
        ''' </summary>
        Public Overloads Sub SendMMSAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cGetid As String, ByVal nCMessage As Integer, ByVal nTypeSent As Integer, ByVal m_SchedulDate As String, ByVal cDomainname As String, ByVal cFromNumber As String, ByVal nSpeedsms As Integer, ByVal nPeriodmin As Integer, ByVal cstarttime As String, ByVal cEndTime As String, ByVal title As String, ByVal logo() As Byte, ByVal image() As Byte, ByVal userState As Object)
            If (Me.SendMMSOperationCompleted Is Nothing) Then
                Me.SendMMSOperationCompleted = AddressOf Me.OnSendMMSOperationCompleted
            End If
            ' Passes the same seventeen-entry array as SendMMS, so reordering one without the
            ' other would make the two paths disagree.
            Me.InvokeAsync("SendMMS", New Object() {cUserName, cPassword, cBody, cSmsnumber, cGetid, nCMessage, nTypeSent, m_SchedulDate, cDomainname, cFromNumber, nSpeedsms, nPeriodmin, cstarttime, cEndTime, title, logo, image}, Me.SendMMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SendMMS; it skips building the event arguments when
        ''' SendMMSCompleted has no listeners.
        ''' </summary>
        Private Sub OnSendMMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMMSCompleted(Me, New SendMMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A short form with five strings: credentials, body, target number and domain, and a
        ''' String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSmsShort", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSmsShort(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cDomainname As String) As String
            Dim results() As Object = Me.Invoke("SendSmsShort", New Object() {cUserName, cPassword, cBody, cSmsnumber, cDomainname})
            ' Element zero holds the server's String reply, or Nothing if it sent none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of SendSmsShort without a userState.
        ''' </summary>
        Public Overloads Sub SendSmsShortAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cSmsnumber As String, ByVal cDomainname As String)
            ' Forwards with Nothing as userState, so these calls can only be told apart by the
            ' order their completions arrive.
            Me.SendSmsShortAsync(cUserName, cPassword, cBody, cSmsnumber, cDomainname, Nothing)
        End Sub
        
    End Class
    
End Namespace
