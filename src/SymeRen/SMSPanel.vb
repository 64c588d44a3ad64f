' Wraps a remote bulk SMS web service as a SOAP client: each remote operation gets a blocking
' method and an Async pair that reports back through a typed Completed event. Every blocking
' method packs its arguments, in declared order, into an Object array and passes it to Invoke
' under the operation name, then casts results(0) to the return value and, where present,
' results(1) into the ByRef output. Each Async overload creates its completion delegate on first
' use, keeps it in a field, and hands it to InvokeAsync; the handler turns the base class's
' completion data into the operation's own event arguments. The reference that CreateBulk fills in
' through its ByRef argument is what the recipient, price, submit and status calls take as
' BulkRefrence. The Url and UseDefaultCredentials shadows share one flag that decides whether
' switching away from a localhost endpoint turns default credentials off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace SymeRen
    
    ''' <summary>
    ''' The binding name and namespace must match the service description, because every SOAP action
    ''' below is built on the same "SMSPanelWebService" namespace. The XmlInclude entries let the
    ''' serializer recognise BulkStates and nested Object arrays inside the untyped Object() results
    ''' that GetStates and GetCitysByStateID return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMSPanelSoap", [Namespace]:="SMSPanelWebService"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BulkStates)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Public Class SMSPanel
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these twelve callback fields belongs to one Async method, which fills it with
        ''' its own completion handler on the first call and reuses it after that. A single delegate
        ''' instance per operation is enough because the per-call data travels in the userState, not
        ''' in the delegate.
        ''' </summary>
        Private GetStatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCitysByStateIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountByCityStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountByPostCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountByPrefixOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddRecipientsByCityStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddRecipientsByPostCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddRecipientsByPrefixOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen the credential setting, or when the configured URL was
        ''' not a high-port localhost address at construction. While it is False, moving Url off
        ''' localhost turns default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings and turns on Windows default credentials
        ''' only for a localhost endpoint on a port of 1024 or above.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url property below, not straight to the
            ' base class, so the credential rule is applied from the start.
            Me.Url = My.MySettings.Default.SMS_SERVICE_SymeRen_SMSPanel
            ' Example: a configured localhost URL on port 8080 passes this test, so default
            ' credentials are switched on but marked as not chosen by the caller. A later move to
            ' a remote host then switches them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other configured URL marks the setting as explicit. After that, no later Url
                ' change alters UseDefaultCredentials unless the caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic
        ''' default-credential choice made for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is a high-port localhost
                ' address, the caller never set UseDefaultCredentials, and the new URL is not
                ' local. Moving from one local port to another keeps the credentials on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the explicit-choice flag stays False. Going
                    ' through the shadowed property would set the flag.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this line, so it tests the old endpoint,
                ' not the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made a choice, which stops the
        ''' Url setter from overriding it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the value equals the current one, so any assignment at all counts
                ' as an explicit choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised at most once per matching Async call, only when a handler
        ''' is attached. Its arguments carry the raw result array, any error, the cancellation state
        ''' and the caller's userState.
        ''' </summary>
        Public Event GetStatesCompleted As GetStatesCompletedEventHandler
        
        Public Event GetCitysByStateIDCompleted As GetCitysByStateIDCompletedEventHandler
        
        Public Event GetCountByCityStateCompleted As GetCountByCityStateCompletedEventHandler
        
        Public Event GetCountByPostCodeCompleted As GetCountByPostCodeCompletedEventHandler
        
        Public Event GetCountByPrefixCompleted As GetCountByPrefixCompletedEventHandler
        
        Public Event CreateBulkCompleted As CreateBulkCompletedEventHandler
        
        Public Event AddRecipientsByCityStateCompleted As AddRecipientsByCityStateCompletedEventHandler
        
        Public Event AddRecipientsByPostCodeCompleted As AddRecipientsByPostCodeCompletedEventHandler
        
        Public Event AddRecipientsByPrefixCompleted As AddRecipientsByPrefixCompletedEventHandler
        
        Public Event GetPriceCompleted As GetPriceCompletedEventHandler
        
        Public Event SubmitBulkCompleted As SubmitBulkCompletedEventHandler
        
        Public Event GetBulkStatusCompleted As GetBulkStatusCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped style: the request element is named after the operation in the
        ''' SMSPanelWebService namespace, and the arguments become its child elements in array
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetStates", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStates() As Object()
            ' New Object(-1) {} is a zero-length array, because GetStates sends no parameters.
            ' Invoke finds the SOAP metadata by the method name string, so that string must match
            ' this method's name.
            Dim results() As Object = Me.Invoke("GetStates", New Object(-1) {})
            ' The service returns an untyped array. Its elements may be BulkStates or nested
            ' arrays, which is why the class declares those XmlInclude types. A reply of another
            ' shape fails this cast with an InvalidCastException.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the call with no userState.
        ''' </summary>
        Public Overloads Sub GetStatesAsync()
            Me.GetStatesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The result arrives later through GetStatesCompleted, and the userState
        ''' given here comes back in that event so overlapping calls can be told apart.
        ''' </summary>
        Public Overloads Sub GetStatesAsync(ByVal userState As Object)
            If (Me.GetStatesOperationCompleted Is Nothing) Then
                ' The delegate is created lazily and cached in the field, so repeated calls reuse
                ' the same callback instance.
                Me.GetStatesOperationCompleted = AddressOf Me.OnGetStatesOperationCompleted
            End If
            ' The operation name and the empty argument array must match the blocking GetStates
            ' call, because InvokeAsync resolves the same SOAP method metadata.
            Me.InvokeAsync("GetStates", New Object(-1) {}, Me.GetStatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends. arg is the InvokeCompletedEventArgs that
        ''' InvokeAsync passes to the callback.
        ''' </summary>
        Private Sub OnGetStatesOperationCompleted(ByVal arg As Object)
            ' GetStatesCompletedEvent is the hidden backing field of the event. When it is
            ' Nothing, no handler is attached and the result is dropped without building any event
            ' arguments.
            If (Not (Me.GetStatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments take over Results, Error, Cancelled and UserState
                ' unchanged. A failed call therefore reaches the handler as a set Error rather
                ' than as a thrown exception.
                RaiseEvent GetStatesCompleted(Me, New GetStatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StateID is sent as a single integer. The reply is again an untyped Object array, cast
        ''' the same way as in GetStates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetCitysByStateID", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCitysByStateID(ByVal StateID As Integer) As Object()
            ' The one-element array puts StateID in the only parameter position the operation
            ' declares.
            Dim results() As Object = Me.Invoke("GetCitysByStateID", New Object() {StateID})
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub GetCitysByStateIDAsync(ByVal StateID As Integer)
            Me.GetCitysByStateIDAsync(StateID, Nothing)
        End Sub
        
        Public Overloads Sub GetCitysByStateIDAsync(ByVal StateID As Integer, ByVal userState As Object)
            If (Me.GetCitysByStateIDOperationCompleted Is Nothing) Then
                Me.GetCitysByStateIDOperationCompleted = AddressOf Me.OnGetCitysByStateIDOperationCompleted
            End If
            Me.InvokeAsync("GetCitysByStateID", New Object() {StateID}, Me.GetCitysByStateIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCitysByStateIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCitysByStateIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCitysByStateIDCompleted(Me, New GetCitysByStateIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single integer count for a state and city pair. The meaning of Type is set by
        ''' the server and passed through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetCountByCityState", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountByCityState(ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer) As Integer
            ' The order StateID, CityID, Type must match the parameter order in the signature,
            ' because the array is matched to the parameters by position.
            Dim results() As Object = Me.Invoke("GetCountByCityState", New Object() {StateID, CityID, Type})
            ' CType converts the first result to Integer. A missing or non-numeric result throws
            ' here instead of returning zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetCountByCityStateAsync(ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer)
            Me.GetCountByCityStateAsync(StateID, CityID, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same argument order as the blocking call. The count arrives later inside the completion
        ''' event's results.
        ''' </summary>
        Public Overloads Sub GetCountByCityStateAsync(ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer, ByVal userState As Object)
            If (Me.GetCountByCityStateOperationCompleted Is Nothing) Then
                Me.GetCountByCityStateOperationCompleted = AddressOf Me.OnGetCountByCityStateOperationCompleted
            End If
            Me.InvokeAsync("GetCountByCityState", New Object() {StateID, CityID, Type}, Me.GetCountByCityStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountByCityStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountByCityStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountByCityStateCompleted(Me, New GetCountByCityStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PostalCode goes out as a string, so leading zeros and any formatting are kept as given.
        ''' A Nothing postal code is passed to the serializer as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetCountByPostCode", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountByPostCode(ByVal PostalCode As String, ByVal Type As Integer) As Integer
            ' Position matters: PostalCode first, Type second.
            Dim results() As Object = Me.Invoke("GetCountByPostCode", New Object() {PostalCode, Type})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetCountByPostCodeAsync(ByVal PostalCode As String, ByVal Type As Integer)
            Me.GetCountByPostCodeAsync(PostalCode, Type, Nothing)
        End Sub
        
        Public Overloads Sub GetCountByPostCodeAsync(ByVal PostalCode As String, ByVal Type As Integer, ByVal userState As Object)
            If (Me.GetCountByPostCodeOperationCompleted Is Nothing) Then
                Me.GetCountByPostCodeOperationCompleted = AddressOf Me.OnGetCountByPostCodeOperationCompleted
            End If
            Me.InvokeAsync("GetCountByPostCode", New Object() {PostalCode, Type}, Me.GetCountByPostCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountByPostCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountByPostCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountByPostCodeCompleted(Me, New GetCountByPostCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Works like GetCountByPostCode but filters by a number prefix. Note the parameter here is
        ''' PreFix while the recipient method uses PreFixNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetCountByPrefix", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountByPrefix(ByVal PreFix As String, ByVal Type As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetCountByPrefix", New Object() {PreFix, Type})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetCountByPrefixAsync(ByVal PreFix As String, ByVal Type As Integer)
            Me.GetCountByPrefixAsync(PreFix, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the prefix count. Starting two calls at once needs two distinct
        ''' userState objects, because the base class tracks pending calls by that object.
        ''' </summary>
        Public Overloads Sub GetCountByPrefixAsync(ByVal PreFix As String, ByVal Type As Integer, ByVal userState As Object)
            If (Me.GetCountByPrefixOperationCompleted Is Nothing) Then
                Me.GetCountByPrefixOperationCompleted = AddressOf Me.OnGetCountByPrefixOperationCompleted
            End If
            Me.InvokeAsync("GetCountByPrefix", New Object() {PreFix, Type}, Me.GetCountByPrefixOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountByPrefixOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountByPrefixCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountByPrefixCompleted(Me, New GetCountByPrefixCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends eight values and gets two back. The string return value is the service's own
        ''' result text, and BulkRefrence is output only: whatever value the caller had in it is
        ''' never sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/CreateBulk", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateBulk(ByVal Username As String, ByVal Password As String, ByVal Message As String, ByVal LineNumber As String, ByVal Flash As Boolean, ByVal SendDate As Date, ByVal SendHour As Integer, ByVal SendMinute As Integer, ByRef BulkRefrence As String) As String
            ' BulkRefrence is not in this array. Only the eight input parameters travel in the
            ' request, in signature order, including the send date and the separate hour and
            ' minute.
            Dim results() As Object = Me.Invoke("CreateBulk", New Object() {Username, Password, Message, LineNumber, Flash, SendDate, SendHour, SendMinute})
            ' The second result element is the out-parameter from the response. The reference it
            ' holds is what the AddRecipients, GetPrice, SubmitBulk and GetBulkStatus calls expect
            ' as BulkRefrence.
            BulkRefrence = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Async form has no BulkRefrence parameter. The reference arrives later inside the
        ''' completion's results.
        ''' </summary>
        Public Overloads Sub CreateBulkAsync(ByVal Username As String, ByVal Password As String, ByVal Message As String, ByVal LineNumber As String, ByVal Flash As Boolean, ByVal SendDate As Date, ByVal SendHour As Integer, ByVal SendMinute As Integer)
            Me.CreateBulkAsync(Username, Password, Message, LineNumber, Flash, SendDate, SendHour, SendMinute, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the same eight inputs as the blocking call and caches the completion delegate the
        ''' same way as the other operations.
        ''' </summary>
        Public Overloads Sub CreateBulkAsync(ByVal Username As String, ByVal Password As String, ByVal Message As String, ByVal LineNumber As String, ByVal Flash As Boolean, ByVal SendDate As Date, ByVal SendHour As Integer, ByVal SendMinute As Integer, ByVal userState As Object)
            If (Me.CreateBulkOperationCompleted Is Nothing) Then
                Me.CreateBulkOperationCompleted = AddressOf Me.OnCreateBulkOperationCompleted
            End If
            Me.InvokeAsync("CreateBulk", New Object() {Username, Password, Message, LineNumber, Flash, SendDate, SendHour, SendMinute}, Me.CreateBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateBulkCompleted with the full result array, so both the return text and the
        ''' bulk reference reach the handler.
        ''' </summary>
        Private Sub OnCreateBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateBulkCompleted(Me, New CreateBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds recipients chosen by state and city to an existing bulk, using the reference from
        ''' CreateBulk. BeginIndex and Count pick a slice of the matching recipients, so a large
        ''' selection can be added in several calls, for example BeginIndex 0, Count 500 and then
        ''' BeginIndex 500, Count 500.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/AddRecipientsByCityState", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRecipientsByCityState(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer) As String
            ' Eight positional values. Username and Password go with every bulk operation, because
            ' this client keeps no session state.
            Dim results() As Object = Me.Invoke("AddRecipientsByCityState", New Object() {Username, Password, BulkRefrence, StateID, CityID, Type, BeginIndex, Count})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the same call with no userState.
        ''' </summary>
        Public Overloads Sub AddRecipientsByCityStateAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer)
            Me.AddRecipientsByCityStateAsync(Username, Password, BulkRefrence, StateID, CityID, Type, BeginIndex, Count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same eight arguments as the blocking call, plus a userState that comes back in
        ''' AddRecipientsByCityStateCompleted.
        ''' </summary>
        Public Overloads Sub AddRecipientsByCityStateAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal StateID As Integer, ByVal CityID As Integer, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer, ByVal userState As Object)
            If (Me.AddRecipientsByCityStateOperationCompleted Is Nothing) Then
                Me.AddRecipientsByCityStateOperationCompleted = AddressOf Me.OnAddRecipientsByCityStateOperationCompleted
            End If
            Me.InvokeAsync("AddRecipientsByCityState", New Object() {Username, Password, BulkRefrence, StateID, CityID, Type, BeginIndex, Count}, Me.AddRecipientsByCityStateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddRecipientsByCityStateCompleted only when a handler is attached, passing
        ''' Results, Error, Cancelled and UserState unchanged.
        ''' </summary>
        Private Sub OnAddRecipientsByCityStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddRecipientsByCityStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddRecipientsByCityStateCompleted(Me, New AddRecipientsByCityStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same slicing pattern as AddRecipientsByCityState, but matches recipients by a postal
        ''' code string instead of by state and city IDs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/AddRecipientsByPostCode", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRecipientsByPostCode(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PostalCode As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer) As String
            ' Seven positional values: credentials, bulk reference, postal code, Type, BeginIndex
            ' and Count.
            Dim results() As Object = Me.Invoke("AddRecipientsByPostCode", New Object() {Username, Password, BulkRefrence, PostalCode, Type, BeginIndex, Count})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddRecipientsByPostCodeAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PostalCode As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer)
            Me.AddRecipientsByPostCodeAsync(Username, Password, BulkRefrence, PostalCode, Type, BeginIndex, Count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same seven arguments without waiting. The service's result string comes back
        ''' through AddRecipientsByPostCodeCompleted.
        ''' </summary>
        Public Overloads Sub AddRecipientsByPostCodeAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PostalCode As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer, ByVal userState As Object)
            If (Me.AddRecipientsByPostCodeOperationCompleted Is Nothing) Then
                Me.AddRecipientsByPostCodeOperationCompleted = AddressOf Me.OnAddRecipientsByPostCodeOperationCompleted
            End If
            Me.InvokeAsync("AddRecipientsByPostCode", New Object() {Username, Password, BulkRefrence, PostalCode, Type, BeginIndex, Count}, Me.AddRecipientsByPostCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddRecipientsByPostCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddRecipientsByPostCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddRecipientsByPostCodeCompleted(Me, New AddRecipientsByPostCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same slicing pattern, matching recipients by a number prefix. The value is sent as a
        ''' string, so it is not converted to a number or trimmed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/AddRecipientsByPrefix", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRecipientsByPrefix(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PreFixNumber As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer) As String
            ' PreFixNumber takes the fourth position, where the other AddRecipients methods send
            ' their location filter.
            Dim results() As Object = Me.Invoke("AddRecipientsByPrefix", New Object() {Username, Password, BulkRefrence, PreFixNumber, Type, BeginIndex, Count})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddRecipientsByPrefixAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PreFixNumber As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer)
            Me.AddRecipientsByPrefixAsync(Username, Password, BulkRefrence, PreFixNumber, Type, BeginIndex, Count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached delegate, so its completions never reach the handlers of the other
        ''' AddRecipients operations.
        ''' </summary>
        Public Overloads Sub AddRecipientsByPrefixAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal PreFixNumber As String, ByVal Type As Integer, ByVal BeginIndex As Integer, ByVal Count As Integer, ByVal userState As Object)
            If (Me.AddRecipientsByPrefixOperationCompleted Is Nothing) Then
                Me.AddRecipientsByPrefixOperationCompleted = AddressOf Me.OnAddRecipientsByPrefixOperationCompleted
            End If
            Me.InvokeAsync("AddRecipientsByPrefix", New Object() {Username, Password, BulkRefrence, PreFixNumber, Type, BeginIndex, Count}, Me.AddRecipientsByPrefixOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddRecipientsByPrefixOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddRecipientsByPrefixCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddRecipientsByPrefixCompleted(Me, New AddRecipientsByPrefixCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the service what an existing bulk will cost. The amount comes back in the ByRef
        ''' Cost, and the return value is the service's result text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetPrice", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrice(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByRef Cost As Long) As String
            ' Only the three inputs are sent. Cost is not part of the request.
            Dim results() As Object = Me.Invoke("GetPrice", New Object() {Username, Password, BulkRefrence})
            ' The second result is converted to Long. If the service leaves the price out, this
            ' conversion throws instead of leaving Cost unchanged.
            Cost = CType(results(1),Long)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPriceAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String)
            Me.GetPriceAsync(Username, Password, BulkRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form has no Cost parameter. The price is in the completion event's results
        ''' next to the return text.
        ''' </summary>
        Public Overloads Sub GetPriceAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal userState As Object)
            If (Me.GetPriceOperationCompleted Is Nothing) Then
                Me.GetPriceOperationCompleted = AddressOf Me.OnGetPriceOperationCompleted
            End If
            Me.InvokeAsync("GetPrice", New Object() {Username, Password, BulkRefrence}, Me.GetPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPriceCompleted(Me, New GetPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Submits a prepared bulk for sending. ContinueSendTomorrow is sent as a plain Boolean,
        ''' and what the service does with it is decided on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SubmitBulk", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitBulk(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal ContinueSendTomorrow As Boolean) As String
            ' Four positional values. The bulk reference must come from an earlier CreateBulk
            ' call.
            Dim results() As Object = Me.Invoke("SubmitBulk", New Object() {Username, Password, BulkRefrence, ContinueSendTomorrow})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitBulkAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal ContinueSendTomorrow As Boolean)
            Me.SubmitBulkAsync(Username, Password, BulkRefrence, ContinueSendTomorrow, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous submit. The service's result string comes back in SubmitBulkCompleted.
        ''' </summary>
        Public Overloads Sub SubmitBulkAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal ContinueSendTomorrow As Boolean, ByVal userState As Object)
            If (Me.SubmitBulkOperationCompleted Is Nothing) Then
                Me.SubmitBulkOperationCompleted = AddressOf Me.OnSubmitBulkOperationCompleted
            End If
            Me.InvokeAsync("SubmitBulk", New Object() {Username, Password, BulkRefrence, ContinueSendTomorrow}, Me.SubmitBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitBulkCompleted(Me, New SubmitBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads a bulk's status. The status text comes back in the ByRef Status, separate from the
        ''' service's result text returned by the function.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetBulkStatus", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkStatus(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByRef Status As String) As String
            ' Only the credentials and the bulk reference go in the request. Status is output
            ' only.
            Dim results() As Object = Me.Invoke("GetBulkStatus", New Object() {Username, Password, BulkRefrence})
            ' Status is overwritten with the second result element, cast to String.
            Status = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBulkStatusAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String)
            Me.GetBulkStatusAsync(Username, Password, BulkRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form drops the Status argument. The status text is inside the completion's
        ''' results.
        ''' </summary>
        Public Overloads Sub GetBulkStatusAsync(ByVal Username As String, ByVal Password As String, ByVal BulkRefrence As String, ByVal userState As Object)
            If (Me.GetBulkStatusOperationCompleted Is Nothing) Then
                Me.GetBulkStatusOperationCompleted = AddressOf Me.OnGetBulkStatusOperationCompleted
            End If
            Me.InvokeAsync("GetBulkStatus", New Object() {Username, Password, BulkRefrence}, Me.GetBulkStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkStatusCompleted(Me, New GetBulkStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call that was started with this same userState object. Calls
        ''' started through the shorthand overloads pass Nothing as their userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint for the credential rules. Only the host
        ''' name and port are examined.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before the Uri constructor could throw on
            ' them. Is compares references, so the second test matches only that exact string
            ' instance.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes this constructor throw a
            ' UriFormatException. That exception would come out of the constructor or the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. The host must be the name localhost in any letter case, so
            ' "LOCALHOST" matches but a numeric loopback address does not. The port must be 1024
            ' or above, so localhost on port 8080 counts as local and localhost on port 80 does
            ' not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
