Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.kavenegar.api
    
    ''' <summary>
    ''' Client for the service's SOAP binding. Every operation has a blocking form that returns the
    ''' result and fills the ByRef status pair, and an event-based form whose result arrives only
    ''' through the matching Completed event. The name passed to Invoke or InvokeAsync must equal
    ''' the name of the blocking method. The base class looks up that method's serialisation mapping
    ''' by name, so renaming one without the other makes the call fail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="v1Soap", [Namespace]:="http://api.kavenegar.com/")>  _
    Public Class v1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation. Each is created on the first async call of that operation,
        ''' reused afterwards, and points at the matching private On...OperationCompleted method.
        ''' </summary>
        Private SendAdvanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the ProvinceInfoAsync overload that takes a userState assigns this, and only while
        ''' it is still Nothing. The shorter overload reaches that assignment by delegating, so both
        ''' forms share one delegate for as long as the instance lives.
        ''' </summary>
        Private ProvinceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every CityInfoAsync call reads this field, and the first call writes it. If two threads
        ''' start their first call together, both may assign it, but each assigns a delegate for the
        ''' same method on the same instance, so the last write behaves the same as the first.
        ''' </summary>
        Private CityInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Nothing clears this field after a call finishes, so it does not show whether a random
        ''' bulk send is pending. Pending calls are tracked separately, keyed by the userState given
        ''' to InvokeAsync.
        ''' </summary>
        Private SendRandomBulkByApiKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSequentialBulkByApiKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SendSimpleByApikey, SendSimpleByLoginInfo, SendArrayByLoginInfo and SendArrayByApikey
        ''' each keep their own callback field. Their completions therefore arrive on four separate
        ''' events, and a handler on one never sees the results of another.
        ''' </summary>
        Private SendSimpleByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSimpleByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendArrayByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendArrayByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendPostalCodeByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CountPostalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Status lookups by api key and by login info use separate fields, events and handlers. A
        ''' GetStatusByApikeyAsync completion never raises GetStatusByLoginInfoCompleted, even
        ''' though both carry an Integer array.
        ''' </summary>
        Private GetStatusByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatusByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectoutboxByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectoutboxByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectlatestByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SelectlatestByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by CancelByApikeyAsync, which starts a service call like any other. It has no link
        ''' to CancelAsync, which stops a pending call on this client rather than starting one.
        ''' </summary>
        Private CancelByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceiveByApikeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceiveByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RemainCreditByApiKey, like the two bulk sends, spells Key with a capital K, unlike the
        ''' other ...Apikey members. The field, handler, event and Invoke name all follow that
        ''' spelling, and the lookup of the serialisation mapping by name depends on it matching the
        ''' blocking method exactly.
        ''' </summary>
        Private RemainCreditByApiKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemainCreditByLoginInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or once the constructor found a
        ''' non-local address. While it stays False, moving Url from a local address to a non-local
        ''' one switches default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the service address from the application settings through the shadowed Url setter
        ''' below. That setter only touches credentials when the previous address was local, which
        ''' cannot hold on this first assignment.
        ''' </summary>
        Public Sub New()
            ' VB requires an explicit base constructor call to come first. The shadowed Url setter
            ' used on the next line reads MyBase.Url and may write MyBase.UseDefaultCredentials,
            ' so both must exist before it runs.
            MyBase.New
            ' The setter stores the value without parsing it here, because its first check already
            ' fails. The local check just after it does parse the value, so a setting holding
            ' relative or malformed text makes the constructor throw UriFormatException.
            Me.Url = My.MySettings.Default.SMS_SERVICE_com_kavenegar_api_v1
            ' Local means host "localhost" with a port of 1024 or above. For such an address the
            ' process's default credentials are sent. The flag is left False so that a later move
            ' to a remote address undoes this.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment runs through the shadowed UseDefaultCredentials setter, which
                ' sets the explicit flag to True. The next line must come after it to put the flag
                ' back to False. With the two lines swapped, the flag would end True, and a later
                ' move to a remote address would leave default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting address the credential setting counts as final, so later
                ' Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also undo default credentials that
        ''' were only turned on for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value unchanged, since the shadow only adds behaviour on
                ' assignment. Shadows hides rather than overrides, so code that holds this object
                ' through a SoapHttpClientProtocol-typed reference calls the base Url directly,
                ' and none of the credential handling here runs for it.
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the old address is local, nobody set UseDefaultCredentials,
                ' and the new address is not local. Example: start on localhost port 8080, then
                ' assign a remote address, and default credentials are switched off. AndAlso
                ' short-circuits, so the new value is only parsed when the first two hold. In that
                ' case a relative or malformed value throws UriFormatException before MyBase.Url
                ' changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than the shadowed one, so the explicit flag
                    ' stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Runs whether or not credentials were changed above. If parsing the new value
                ' threw in the condition, this line is skipped, and both Url and
                ' UseDefaultCredentials keep their old values, so the pair never ends
                ' half-updated.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment, True or False, marks the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, so it reflects writes made by the constructor and by the
                ' Url setter. The Url setter writes the base property directly and so leaves the
                ' explicit flag alone.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Assigning the value it already holds still marks the choice explicit. Example:
                ' on localhost port 8080, setting True again freezes credentials on, so a later
                ' remote Url no longer clears them. An assignment through a base-typed reference
                ' skips this setter and leaves the flag as it was.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter no longer changes default credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for calls started with the matching ...Async method; blocking
        ''' calls never raise them. A handler added after a call finished does not receive its
        ''' result.
        ''' </summary>
        Public Event SendAdvanceCompleted As SendAdvanceCompletedEventHandler
        
        ''' <summary>
        ''' Handlers receive an array of ApiProvincies in e.Result, together with the status pair
        ''' the service returned. Reading any of those three throws when e.Error is set or
        ''' e.Cancelled is True, so check both first.
        ''' </summary>
        Public Event ProvinceInfoCompleted As ProvinceInfoCompletedEventHandler
        
        ''' <summary>
        ''' Each CityInfoAsync call that ends raises this once, whether it succeeded, failed or was
        ''' stopped by CancelAsync. e.Error and e.Cancelled tell those cases apart.
        ''' </summary>
        Public Event CityInfoCompleted As CityInfoCompletedEventHandler
        
        ''' <summary>
        ''' Has no link to SendSequentialBulkByApiKeyCompleted, even though both deliver Long
        ''' arrays. A handler must be attached to the event that matches the Async method actually
        ''' called, or it never runs.
        ''' </summary>
        Public Event SendRandomBulkByApiKeyCompleted As SendRandomBulkByApiKeyCompletedEventHandler
        
        Public Event SendSequentialBulkByApiKeyCompleted As SendSequentialBulkByApiKeyCompletedEventHandler
        
        Public Event SendSimpleByApikeyCompleted As SendSimpleByApikeyCompletedEventHandler
        
        Public Event SendSimpleByLoginInfoCompleted As SendSimpleByLoginInfoCompletedEventHandler
        
        Public Event SendArrayByLoginInfoCompleted As SendArrayByLoginInfoCompletedEventHandler
        
        Public Event SendArrayByApikeyCompleted As SendArrayByApikeyCompletedEventHandler
        
        Public Event SendPostalCodeByApikeyCompleted As SendPostalCodeByApikeyCompletedEventHandler
        
        Public Event CountPostalCodeCompleted As CountPostalCodeCompletedEventHandler
        
        ''' <summary>
        ''' e.Result here is an Integer array, unlike the Long arrays that the send events deliver.
        ''' A handler written for a send event cannot be attached to this one.
        ''' </summary>
        Public Event GetStatusByApikeyCompleted As GetStatusByApikeyCompletedEventHandler
        
        Public Event GetStatusByLoginInfoCompleted As GetStatusByLoginInfoCompletedEventHandler
        
        Public Event SelectByApikeyCompleted As SelectByApikeyCompletedEventHandler
        
        Public Event SelectByLoginInfoCompleted As SelectByLoginInfoCompletedEventHandler
        
        Public Event SelectoutboxByApikeyCompleted As SelectoutboxByApikeyCompletedEventHandler
        
        Public Event SelectoutboxByLoginInfoCompleted As SelectoutboxByLoginInfoCompletedEventHandler
        
        Public Event SelectlatestByApikeyCompleted As SelectlatestByApikeyCompletedEventHandler
        
        Public Event SelectlatestByLoginInfoCompleted As SelectlatestByLoginInfoCompletedEventHandler
        
        ''' <summary>
        ''' Reports the outcome of the service-side cancel started by CancelByApikeyAsync.
        ''' CancelAsync raises it only when the pending call being stopped was itself a
        ''' CancelByApikeyAsync call, and then with e.Cancelled True.
        ''' </summary>
        Public Event CancelByApikeyCompleted As CancelByApikeyCompletedEventHandler
        
        Public Event CancelByLoginInfoCompleted As CancelByLoginInfoCompletedEventHandler
        
        Public Event ReceiveByApikeyCompleted As ReceiveByApikeyCompletedEventHandler
        
        Public Event ReceiveByLoginInfoCompleted As ReceiveByLoginInfoCompletedEventHandler
        
        ''' <summary>
        ''' e.Result is a single Long, so there is no array to test for Nothing. Reading it still
        ''' throws after a failed or cancelled call, like every Result property.
        ''' </summary>
        Public Event RemainCreditByApiKeyCompleted As RemainCreditByApiKeyCompletedEventHandler
        
        Public Event RemainCreditByLoginInfoCompleted As RemainCreditByLoginInfoCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action, request namespace and response namespace must match the service
        ''' contract exactly, or the service answers with a fault. The request namespace is split
        ''' over two string pieces that join into the same value as the response namespace. Wrapped
        ''' style sends the parameters as child elements of one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendAdvance", RequestNamespace:="http://api.kavenegar.co"& _ 
            "m/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendAdvance(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal encoding As Integer, ByVal receptor As String, ByVal unixdate As Long, ByVal messagemode As Integer, ByVal fallbackurl As String, ByVal clientmessageid As String, ByRef status As Integer, ByRef statusmessage As String) As Long
            ' The array order must match the parameter order of the signature, because Invoke maps
            ' values by position. status and statusmessage are ByRef, which makes them in/out in
            ' this binding, so their current values are sent in the request as well.
            Dim results() As Object = Me.Invoke("SendAdvance", New Object() {apikey, sender, message, encoding, receptor, unixdate, messagemode, fallbackurl, clientmessageid, status, statusmessage})
            ' results(0) holds the return value and the out-parameters follow in signature order:
            ' status at 1, statusmessage at 2. A SOAP fault is thrown as SoapException, and a
            ' transport failure as WebException, before these lines run. In both cases the
            ' caller's status and statusmessage keep their old values.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state. In the async forms status and statusmessage are ByVal:
        ''' they only go into the request. The values the service returns reach the caller through
        ''' the event args, never through these variables.
        ''' </summary>
        Public Overloads Sub SendAdvanceAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal encoding As Integer, ByVal receptor As String, ByVal unixdate As Long, ByVal messagemode As Integer, ByVal fallbackurl As String, ByVal clientmessageid As String, ByVal status As Integer, ByVal statusmessage As String)
            ' With a Nothing state, the duplicate-state check does not apply, so several calls
            ' started through this overload may be pending at once. Every one of them reports
            ' e.UserState as Nothing, so a handler cannot tell them apart by state.
            Me.SendAdvanceAsync(apikey, sender, message, encoding, receptor, unixdate, messagemode, fallbackurl, clientmessageid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. userState comes back in the event args and is the
        ''' key CancelAsync uses. Reusing a non-null userState while an earlier call with the same
        ''' object is still pending makes InvokeAsync throw ArgumentException.
        ''' </summary>
        Public Overloads Sub SendAdvanceAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal encoding As Integer, ByVal receptor As String, ByVal unixdate As Long, ByVal messagemode As Integer, ByVal fallbackurl As String, ByVal clientmessageid As String, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            ' Filled lazily, so an instance that never makes this async call never creates the
            ' delegate.
            If (Me.SendAdvanceOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance. Storing it in the field lets
                ' later calls reuse the same delegate instead of creating a new one each time.
                Me.SendAdvanceOperationCompleted = AddressOf Me.OnSendAdvanceOperationCompleted
            End If
            ' Returns as soon as the call is started. The outcome goes to
            ' OnSendAdvanceOperationCompleted through the delegate passed here. The operation name
            ' must stay SendAdvance for the same name lookup the blocking method relies on, and
            ' the array must keep the blocking call's order.
            Me.InvokeAsync("SendAdvance", New Object() {apikey, sender, message, encoding, receptor, unixdate, messagemode, fallbackurl, clientmessageid, status, statusmessage}, Me.SendAdvanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the AsyncOperation that InvokeAsync captured. When the call was started on
        ''' a thread with a synchronization context, such as a UI thread, the event is raised on
        ''' that thread.
        ''' </summary>
        Private Sub OnSendAdvanceOperationCompleted(ByVal arg As Object)
            ' VB exposes the delegate behind an event as SendAdvanceCompletedEvent. With no
            ' subscriber the result, including any error, is dropped without notice.
            If (Not (Me.SendAdvanceCompletedEvent) Is Nothing) Then
                ' The cast holds because this callback is only ever handed to InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the blocking call's layout. SendAdvanceCompletedEventArgs
                ' therefore reads the returned Long at 0, status at 1 and statusmessage at 2, and
                ' a change to that layout must be made in both places.
                RaiseEvent SendAdvanceCompleted(Me, New SendAdvanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no account parameters, only the status pair. Returns an array of ApiProvincies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/ProvinceInfo", RequestNamespace:="http://api.kavenegar.co"& _ 
            "m/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProvinceInfo(ByRef status As Integer, ByRef statusmessage As String) As ApiProvincies()
            ' Same layout as the other operations: the return value at 0, status at 1,
            ' statusmessage at 2.
            Dim results() As Object = Me.Invoke("ProvinceInfo", New Object() {status, statusmessage})
            ' With no account parameters, status and statusmessage make up the whole request.
            ' Their values before the call are what the service receives, and the values it sends
            ' back overwrite them here.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' An array type: if results(0) were Nothing, CType returns Nothing, not an empty
            ' array. A caller that loops over the result should test for Nothing first.
            Return CType(results(0),ApiProvincies())
        End Function
        
        ''' <summary>
        ''' As with every async form, the status arguments are only sent; the results come back in
        ''' ProvinceInfoCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ProvinceInfoAsync(ByVal status As Integer, ByVal statusmessage As String)
            ' Forwards with a Nothing userState. ProvinceInfoCompleted then reports e.UserState as
            ' Nothing, so it cannot identify which of several such calls finished.
            Me.ProvinceInfoAsync(status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' An error the service reports later is delivered in e.Error and is not thrown from this
        ''' method. Only a problem found while starting the call, such as a reused pending
        ''' userState, surfaces here as an exception.
        ''' </summary>
        Public Overloads Sub ProvinceInfoAsync(ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.ProvinceInfoOperationCompleted Is Nothing) Then
                Me.ProvinceInfoOperationCompleted = AddressOf Me.OnProvinceInfoOperationCompleted
            End If
            ' Sends the same two-element array as the blocking ProvinceInfo. The completed args
            ' therefore read the same three result positions.
            Me.InvokeAsync("ProvinceInfo", New Object() {status, statusmessage}, Me.ProvinceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnProvinceInfoOperationCompleted(ByVal arg As Object)
            ' The test and the RaiseEvent below read the delegate separately. VB's RaiseEvent does
            ' nothing when no handler remains, so a handler removed between the two reads just
            ' means the event is skipped.
            If (Not (Me.ProvinceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState go straight to the AsyncCompletedEventArgs base.
                ' The derived args keep only Results, which its three properties index.
                RaiseEvent ProvinceInfoCompleted(Me, New ProvinceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' provinceid is sent as given; no range check happens on this side. Returns an array of
        ''' ApiCities.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/CityInfo", RequestNamespace:="http://api.kavenegar.co"& _ 
            "m/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CityInfo(ByVal provinceid As Integer, ByRef status As Integer, ByRef statusmessage As String) As ApiCities()
            ' Example: CityInfo(5, s, m) sends the array {5, s, m}. provinceid must stay at index
            ' 0 because Invoke pairs values with the method's parameters by position, not by name.
            Dim results() As Object = Me.Invoke("CityInfo", New Object() {provinceid, status, statusmessage})
            ' results(1) is the status carried in the response, which may differ from the value
            ' sent in. The ByRef variable is overwritten with it either way.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' The cast is to the ApiCities array type, the element type the deserializer produces
            ' for this operation. As with ProvinceInfo, a Nothing element gives a Nothing array.
            Return CType(results(0),ApiCities())
        End Function
        
        Public Overloads Sub CityInfoAsync(ByVal provinceid As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.CityInfoAsync(provinceid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' provinceid and status are boxed into the argument array when this method runs. Changing
        ''' the caller's variables after it returns does not affect the request.
        ''' </summary>
        Public Overloads Sub CityInfoAsync(ByVal provinceid As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.CityInfoOperationCompleted Is Nothing) Then
                Me.CityInfoOperationCompleted = AddressOf Me.OnCityInfoOperationCompleted
            End If
            ' Three values, in the blocking form's order. The completed args still read only three
            ' positions, because results hold the return value and the status pair whatever the
            ' number of inputs.
            Me.InvokeAsync("CityInfo", New Object() {provinceid, status, statusmessage}, Me.CityInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCityInfoOperationCompleted(ByVal arg As Object)
            ' Skips all the work below when nobody listens. The cast and the args object are only
            ' built when a handler will receive them.
            If (Not (Me.CityInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CityInfoCompleted(Me, New CityInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends by api key to a region given by provinceid and cityid, with recipientKind and
        ''' randomcount. Returns a Long array rather than a single id, unlike SendAdvance.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendRandomBulkByApiKey", RequestNamespace:="http://api.k"& _ 
            "avenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendRandomBulkByApiKey(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal randomcount As Long, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' randomcount is a Long and recipientKind an enum. The serializer writes the enum by
            ' its member name, so sending a value that is not a defined member of
            ' BulkRecipientType fails during serialisation.
            Dim results() As Object = Me.Invoke("SendRandomBulkByApiKey", New Object() {apikey, sender, message, provinceid, cityid, recipientKind, randomcount, status, statusmessage})
            ' Ten inputs go into the request, but results keep the fixed layout: the id array at
            ' 0, status at 1, statusmessage at 2. Inputs never appear in results unless they are
            ' ByRef.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' One Long for each entry the service returns. The length comes from the response, not
            ' from randomcount, because nothing here compares the two.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendRandomBulkByApiKeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal randomcount As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendRandomBulkByApiKeyAsync(apikey, sender, message, provinceid, cityid, recipientKind, randomcount, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' The enum and the Long values are captured as ByVal copies when this method runs. Later
        ''' changes to the caller's variables cannot alter the request.
        ''' </summary>
        Public Overloads Sub SendRandomBulkByApiKeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal randomcount As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendRandomBulkByApiKeyOperationCompleted Is Nothing) Then
                Me.SendRandomBulkByApiKeyOperationCompleted = AddressOf Me.OnSendRandomBulkByApiKeyOperationCompleted
            End If
            ' Nine values in the same order as the blocking SendRandomBulkByApiKey. recipientKind
            ' sits at index 5, between cityid and randomcount.
            Me.InvokeAsync("SendRandomBulkByApiKey", New Object() {apikey, sender, message, provinceid, cityid, recipientKind, randomcount, status, statusmessage}, Me.SendRandomBulkByApiKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendRandomBulkByApiKeyOperationCompleted(ByVal arg As Object)
            ' Reads the delegate behind SendRandomBulkByApiKeyCompleted. A handler attached to a
            ' different send event is not consulted here.
            If (Not (Me.SendRandomBulkByApiKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendRandomBulkByApiKeyCompleted(Me, New SendRandomBulkByApiKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like the random bulk send, but chooses recipients by startindex and length instead of a
        ''' count. Returns a Long array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendSequentialBulkByApiKey", RequestNamespace:="http://a"& _ 
            "pi.kavenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSequentialBulkByApiKey(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal startindex As Long, ByVal length As Long, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' startindex and length sit between recipientKind and status. Keep that position if
            ' the signature changes, because Invoke maps by position.
            Dim results() As Object = Me.Invoke("SendSequentialBulkByApiKey", New Object() {apikey, sender, message, provinceid, cityid, recipientKind, startindex, length, status, statusmessage})
            ' Ten values go in, yet status and statusmessage stay at result positions 1 and 2.
            ' Only the request array grows with the inputs; the result layout does not.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' The Long array comes from the response alone. Its length is not checked against the
            ' length argument that was sent.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendSequentialBulkByApiKeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal startindex As Long, ByVal length As Long, ByVal status As Integer, ByVal statusmessage As String)
            ' The parameter lists of this overload and the next must stay in step, because this
            ' one forwards by position and only appends Nothing as the state.
            Me.SendSequentialBulkByApiKeyAsync(apikey, sender, message, provinceid, cityid, recipientKind, startindex, length, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SendSequentialBulkByApiKeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal provinceid As Integer, ByVal cityid As Integer, ByVal recipientKind As BulkRecipientType, ByVal startindex As Long, ByVal length As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendSequentialBulkByApiKeyOperationCompleted Is Nothing) Then
                Me.SendSequentialBulkByApiKeyOperationCompleted = AddressOf Me.OnSendSequentialBulkByApiKeyOperationCompleted
            End If
            ' Indexes match the blocking form: startindex at 6, length at 7, then the status pair
            ' at 8 and 9.
            Me.InvokeAsync("SendSequentialBulkByApiKey", New Object() {apikey, sender, message, provinceid, cityid, recipientKind, startindex, length, status, statusmessage}, Me.SendSequentialBulkByApiKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSequentialBulkByApiKeyOperationCompleted(ByVal arg As Object)
            ' Reached on the captured context once the sequential bulk send ends. The args object
            ' is created only when at least one handler is attached.
            If (Not (Me.SendSequentialBulkByApiKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSequentialBulkByApiKeyCompleted(Me, New SendSequentialBulkByApiKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One sender and one message for an array of receptors. unixdate and msgmode are single
        ''' values shared by the whole request. Returns a Long array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendSimpleByApikey", RequestNamespace:="http://api.kav"& _ 
            "enegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleByApikey(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' A Nothing receptor array is sent as an absent element; what the service does with
            ' that is decided on its side.
            Dim results() As Object = Me.Invoke("SendSimpleByApikey", New Object() {apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage})
            ' The receptor array enters as one element at index 3. status and statusmessage sit at
            ' 6 and 7 of the request, but at 1 and 2 of the results.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Nothing here checks that the number of returned Long values matches the number of
            ' receptors. A caller that pairs them by index relies on how the service orders its
            ' response.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Only the receptor array's reference goes into the argument array; the elements are not
        ''' copied. A caller should not change the array's elements until
        ''' SendSimpleByApikeyCompleted fires.
        ''' </summary>
        Public Overloads Sub SendSimpleByApikeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendSimpleByApikeyAsync(apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleByApikeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendSimpleByApikeyOperationCompleted Is Nothing) Then
                Me.SendSimpleByApikeyOperationCompleted = AddressOf Me.OnSendSimpleByApikeyOperationCompleted
            End If
            ' Eight values, the same as the blocking form. The Long array result reaches handlers
            ' as e.Result.
            Me.InvokeAsync("SendSimpleByApikey", New Object() {apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage}, Me.SendSimpleByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSimpleByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSimpleByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSimpleByApikeyCompleted(Me, New SendSimpleByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SendSimpleByApikey, but authenticates with userName and password instead
        ''' of an api key. Both are sent as plain request parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendSimpleByLoginInfo", RequestNamespace:="http://api.k"& _ 
            "avenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleByLoginInfo(ByVal userName As String, ByVal password As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' userName and password take the two leading positions that apikey alone takes in
            ' SendSimpleByApikey. Every later argument shifts by one, so this array has nine
            ' elements, while the results still start at 0.
            Dim results() As Object = Me.Invoke("SendSimpleByLoginInfo", New Object() {userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Same Long array result as the api-key form. The authentication style changes only
            ' the request, not the response layout.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendSimpleByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendSimpleByLoginInfoAsync(userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' The password travels in the argument array like any other value. It stays referenced
        ''' there until the call ends.
        ''' </summary>
        Public Overloads Sub SendSimpleByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal sender As String, ByVal message As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendSimpleByLoginInfoOperationCompleted Is Nothing) Then
                Me.SendSimpleByLoginInfoOperationCompleted = AddressOf Me.OnSendSimpleByLoginInfoOperationCompleted
            End If
            ' Nine values in the blocking form's order. Swapping userName and password here would
            ' send each in the other's element without any error on this side.
            Me.InvokeAsync("SendSimpleByLoginInfo", New Object() {userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage}, Me.SendSimpleByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSimpleByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSimpleByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSimpleByLoginInfoCompleted(Me, New SendSimpleByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' sender, message, receptor and msgmode are all arrays, while unixdate is a single value.
        ''' No length check across the arrays happens on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendArrayByLoginInfo", RequestNamespace:="http://api.k"& _ 
            "avenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArrayByLoginInfo(ByVal userName As String, ByVal password As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' The four arrays are passed to Invoke as single elements of the argument array. They
            ' must not be flattened into it.
            Dim results() As Object = Me.Invoke("SendArrayByLoginInfo", New Object() {userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage})
            ' status and statusmessage are overwritten from the response even though four arrays
            ' went in. Their layout is fixed at positions 1 and 2.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' The returned array's length need not equal the length of any of the four input
            ' arrays. No code here compares them.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Four array references go into the request, none of them copied. The caller should leave
        ''' them unchanged until SendArrayByLoginInfoCompleted fires.
        ''' </summary>
        Public Overloads Sub SendArrayByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendArrayByLoginInfoAsync(userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SendArrayByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendArrayByLoginInfoOperationCompleted Is Nothing) Then
                Me.SendArrayByLoginInfoOperationCompleted = AddressOf Me.OnSendArrayByLoginInfoOperationCompleted
            End If
            ' Nine values, with the arrays at indexes 2, 3, 4 and 6 and the single unixdate at 5.
            Me.InvokeAsync("SendArrayByLoginInfo", New Object() {userName, password, sender, message, receptor, unixdate, msgmode, status, statusmessage}, Me.SendArrayByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendArrayByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendArrayByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendArrayByLoginInfoCompleted(Me, New SendArrayByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Api-key form of SendArrayByLoginInfo with the same array parameters. Returns a Long
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendArrayByApikey", RequestNamespace:="http://api.kaven"& _ 
            "egar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArrayByApikey(ByVal apikey As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' Only apikey precedes the arrays, so this argument array has eight elements against
            ' the login-info form's nine. The arrays sit at indexes 1, 2, 3 and 5.
            Dim results() As Object = Me.Invoke("SendArrayByApikey", New Object() {apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' A Long array as in the other array sends. The conversion leaves it Nothing if the
            ' response element was absent.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendArrayByApikeyAsync(ByVal apikey As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendArrayByApikeyAsync(apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the api-key array send. As in every async form, the status values only go out in
        ''' the request.
        ''' </summary>
        Public Overloads Sub SendArrayByApikeyAsync(ByVal apikey As String, ByVal sender() As String, ByVal message() As String, ByVal receptor() As String, ByVal unixdate As Long, ByVal msgmode() As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendArrayByApikeyOperationCompleted Is Nothing) Then
                Me.SendArrayByApikeyOperationCompleted = AddressOf Me.OnSendArrayByApikeyOperationCompleted
            End If
            ' The delegate passed here routes the result to OnSendArrayByApikeyOperationCompleted,
            ' not to the login-info handler, even though the request shapes are close.
            Me.InvokeAsync("SendArrayByApikey", New Object() {apikey, sender, message, receptor, unixdate, msgmode, status, statusmessage}, Me.SendArrayByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendArrayByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendArrayByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendArrayByApikeyCompleted(Me, New SendArrayByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends to recipients selected by postalcode. startindex and count narrow the selection,
        ''' and random is a Boolean flag passed through unchanged. Returns a Long array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SendPostalCodeByApikey", RequestNamespace:="http://api.k"& _ 
            "avenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendPostalCodeByApikey(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal postalcode As Long, ByVal startindex As Long, ByVal count As Long, ByVal random As Boolean, ByRef status As Integer, ByRef statusmessage As String) As Long()
            ' Eleven arguments in signature order; random sits just before the status pair.
            Dim results() As Object = Me.Invoke("SendPostalCodeByApikey", New Object() {apikey, sender, message, unixdate, msgmode, postalcode, startindex, count, random, status, statusmessage})
            ' status and statusmessage come back at 1 and 2, although in the request they sat at 9
            ' and 10 behind random.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' The Long array comes from the response. Nothing here compares its length with count
            ' or with the result of CountPostalCode.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendPostalCodeByApikeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal postalcode As Long, ByVal startindex As Long, ByVal count As Long, ByVal random As Boolean, ByVal status As Integer, ByVal statusmessage As String)
            Me.SendPostalCodeByApikeyAsync(apikey, sender, message, unixdate, msgmode, postalcode, startindex, count, random, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' count and startindex are Long and random a Boolean. All are boxed ByVal, so later
        ''' changes to the caller's variables cannot reach the request.
        ''' </summary>
        Public Overloads Sub SendPostalCodeByApikeyAsync(ByVal apikey As String, ByVal sender As String, ByVal message As String, ByVal unixdate As Long, ByVal msgmode As Integer, ByVal postalcode As Long, ByVal startindex As Long, ByVal count As Long, ByVal random As Boolean, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SendPostalCodeByApikeyOperationCompleted Is Nothing) Then
                Me.SendPostalCodeByApikeyOperationCompleted = AddressOf Me.OnSendPostalCodeByApikeyOperationCompleted
            End If
            ' Eleven values, with random at index 8: apikey 0, sender 1, message 2, unixdate 3,
            ' msgmode 4, postalcode 5, startindex 6, count 7.
            Me.InvokeAsync("SendPostalCodeByApikey", New Object() {apikey, sender, message, unixdate, msgmode, postalcode, startindex, count, random, status, statusmessage}, Me.SendPostalCodeByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendPostalCodeByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendPostalCodeByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendPostalCodeByApikeyCompleted(Me, New SendPostalCodeByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single Long for one postalcode, not an array. Pairs with
        ''' SendPostalCodeByApikey for sizing startindex and count before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/CountPostalCode", RequestNamespace:="http://api.kaveneg"& _ 
            "ar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CountPostalCode(ByVal apikey As String, ByVal postalcode As Long, ByRef status As Integer, ByRef statusmessage As String) As Long
            ' postalcode is a Long here as in SendPostalCodeByApikey, so the same variable can
            ' feed both calls without conversion.
            Dim results() As Object = Me.Invoke("CountPostalCode", New Object() {apikey, postalcode, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' A single Long. If results(0) were Nothing, CType would give 0, which a caller cannot
            ' tell apart from a real count of zero without also looking at status.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub CountPostalCodeAsync(ByVal apikey As String, ByVal postalcode As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.CountPostalCodeAsync(apikey, postalcode, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four values in, then a CountPostalCodeCompletedEventArgs whose Result is a Long rather
        ''' than an array.
        ''' </summary>
        Public Overloads Sub CountPostalCodeAsync(ByVal apikey As String, ByVal postalcode As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.CountPostalCodeOperationCompleted Is Nothing) Then
                Me.CountPostalCodeOperationCompleted = AddressOf Me.OnCountPostalCodeOperationCompleted
            End If
            ' The operation name must match the blocking CountPostalCode exactly. InvokeAsync
            ' finds the serialisation mapping by that name.
            Me.InvokeAsync("CountPostalCode", New Object() {apikey, postalcode, status, statusmessage}, Me.CountPostalCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCountPostalCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CountPostalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CountPostalCodeCompleted(Me, New CountPostalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an array of message ids and returns an Integer array. The ids are Long, matching
        ''' the ids returned by the send operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/GetStatusByApikey", RequestNamespace:="http://api.kaveneg"& _ 
            "ar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatusByApikey(ByVal apikey As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As Integer()
            ' Example: GetStatusByApikey(k, {11, 12}, s, m) sends four elements {k, {11, 12}, s,
            ' m}, not five. The id array stays a single entry.
            Dim results() As Object = Me.Invoke("GetStatusByApikey", New Object() {apikey, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' An Integer array, with one entry for each value the service returns. Nothing here
            ' pairs each entry with a messageid, so matching by index depends on the service's
            ' ordering.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetStatusByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.GetStatusByApikeyAsync(apikey, messageid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' messageid is passed by reference inside the argument array. Keep the array unchanged
        ''' until GetStatusByApikeyCompleted fires.
        ''' </summary>
        Public Overloads Sub GetStatusByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.GetStatusByApikeyOperationCompleted Is Nothing) Then
                Me.GetStatusByApikeyOperationCompleted = AddressOf Me.OnGetStatusByApikeyOperationCompleted
            End If
            ' Four values; the array sits at index 1, just as in the blocking form.
            Me.InvokeAsync("GetStatusByApikey", New Object() {apikey, messageid, status, statusmessage}, Me.GetStatusByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatusByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatusByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatusByApikeyCompleted(Me, New GetStatusByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of GetStatusByApikey with the same messageid array and Integer array
        ''' result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/GetStatusByLoginInfo", RequestNamespace:="http://api.ka"& _ 
            "venegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatusByLoginInfo(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As Integer()
            ' Five request values: userName, password, the id array, then the status pair. The
            ' results keep their three-position layout.
            Dim results() As Object = Me.Invoke("GetStatusByLoginInfo", New Object() {userName, password, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Same Integer array result as the api-key form. A Nothing element stays Nothing after
            ' the cast.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetStatusByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.GetStatusByLoginInfoAsync(userName, password, messageid, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub GetStatusByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.GetStatusByLoginInfoOperationCompleted Is Nothing) Then
                Me.GetStatusByLoginInfoOperationCompleted = AddressOf Me.OnGetStatusByLoginInfoOperationCompleted
            End If
            ' Sends five values and routes the outcome to
            ' OnGetStatusByLoginInfoOperationCompleted, which raises only
            ' GetStatusByLoginInfoCompleted.
            Me.InvokeAsync("GetStatusByLoginInfo", New Object() {userName, password, messageid, status, statusmessage}, Me.GetStatusByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatusByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatusByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatusByLoginInfoCompleted(Me, New GetStatusByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up messages by an array of Long ids and returns them as ApiSelect records.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectByApikey", RequestNamespace:="http://api.kavenega"& _ 
            "r.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectByApikey(ByVal apikey As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' Four values like GetStatusByApikey. The same Long ids can be passed to either call.
            Dim results() As Object = Me.Invoke("SelectByApikey", New Object() {apikey, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Each ApiSelect record carries its own messageid. Results can therefore be matched to
            ' the requested ids by that member instead of by position.
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectByApikeyAsync(apikey, messageid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the api-key select. The array of ApiSelect records arrives only in
        ''' SelectByApikeyCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub SelectByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectByApikeyOperationCompleted Is Nothing) Then
                Me.SelectByApikeyOperationCompleted = AddressOf Me.OnSelectByApikeyOperationCompleted
            End If
            Me.InvokeAsync("SelectByApikey", New Object() {apikey, messageid, status, statusmessage}, Me.SelectByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectByApikeyCompleted(Me, New SelectByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of SelectByApikey; this signature spells the first parameter username
        ''' rather than userName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectByLoginInfo", RequestNamespace:="http://api.kaveneg"& _ 
            "ar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectByLoginInfo(ByVal username As String, ByVal password As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' In wrapped style the serializer takes each request element's name from the parameter
            ' name. Renaming username to userName here would change the request the service
            ' receives.
            Dim results() As Object = Me.Invoke("SelectByLoginInfo", New Object() {username, password, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Returns ApiSelect records, as SelectByApikey does. The authentication form changes
            ' nothing in the response layout.
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectByLoginInfoAsync(username, password, messageid, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SelectByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectByLoginInfoOperationCompleted Is Nothing) Then
                Me.SelectByLoginInfoOperationCompleted = AddressOf Me.OnSelectByLoginInfoOperationCompleted
            End If
            ' The lower-case username parameter feeds index 0 of this array. The async signature
            ' keeps the same spelling as the blocking form.
            Me.InvokeAsync("SelectByLoginInfo", New Object() {username, password, messageid, status, statusmessage}, Me.SelectByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectByLoginInfoCompleted(Me, New SelectByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Selects sent messages between startUnixdate and endUnixdate, both Long. The order of the
        ''' two bounds is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectoutboxByApikey", RequestNamespace:="http://api.kav"& _ 
            "enegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectoutboxByApikey(ByVal apikey As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' Example: bounds 100 and 200 go out as startUnixdate at index 1 and endUnixdate at
            ' index 2. Swapping them in this array would send them reversed with no error here.
            Dim results() As Object = Me.Invoke("SelectoutboxByApikey", New Object() {apikey, startUnixdate, endUnixdate, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' ApiSelect records, as in the other select operations. A Nothing element gives
            ' Nothing rather than an empty array.
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectoutboxByApikeyAsync(ByVal apikey As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectoutboxByApikeyAsync(apikey, startUnixdate, endUnixdate, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both bounds are Long and passed ByVal, so they are fixed when this method runs.
        ''' </summary>
        Public Overloads Sub SelectoutboxByApikeyAsync(ByVal apikey As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectoutboxByApikeyOperationCompleted Is Nothing) Then
                Me.SelectoutboxByApikeyOperationCompleted = AddressOf Me.OnSelectoutboxByApikeyOperationCompleted
            End If
            Me.InvokeAsync("SelectoutboxByApikey", New Object() {apikey, startUnixdate, endUnixdate, status, statusmessage}, Me.SelectoutboxByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectoutboxByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectoutboxByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectoutboxByApikeyCompleted(Me, New SelectoutboxByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of SelectoutboxByApikey with the same pair of Long bounds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectoutboxByLoginInfo", RequestNamespace:="http://ap"& _ 
            "i.kavenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectoutboxByLoginInfo(ByVal username As String, ByVal password As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' Six values: userName and password shift the two bounds to indexes 2 and 3.
            Dim results() As Object = Me.Invoke("SelectoutboxByLoginInfo", New Object() {username, password, startUnixdate, endUnixdate, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectoutboxByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectoutboxByLoginInfoAsync(username, password, startUnixdate, endUnixdate, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SelectoutboxByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal startUnixdate As Long, ByVal endUnixdate As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectoutboxByLoginInfoOperationCompleted Is Nothing) Then
                Me.SelectoutboxByLoginInfoOperationCompleted = AddressOf Me.OnSelectoutboxByLoginInfoOperationCompleted
            End If
            ' Same six values as the blocking form. The outcome goes to
            ' SelectoutboxByLoginInfoCompleted only.
            Me.InvokeAsync("SelectoutboxByLoginInfo", New Object() {username, password, startUnixdate, endUnixdate, status, statusmessage}, Me.SelectoutboxByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectoutboxByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectoutboxByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectoutboxByLoginInfoCompleted(Me, New SelectoutboxByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pagesize is an Integer passed through unchanged; no range check happens on this side.
        ''' Returns ApiSelect records.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectlatestByApikey", RequestNamespace:="http://api.kav"& _ 
            "enegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectlatestByApikey(ByVal apikey As String, ByVal pagesize As Integer, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' A pagesize of 0 or below is sent as given. The number of records returned is
            ' whatever the response holds.
            Dim results() As Object = Me.Invoke("SelectlatestByApikey", New Object() {apikey, pagesize, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' Another ApiSelect array. Its length comes from the response, not from pagesize,
            ' since nothing here compares them.
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectlatestByApikeyAsync(ByVal apikey As String, ByVal pagesize As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectlatestByApikeyAsync(apikey, pagesize, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' pagesize is boxed as an Integer at index 1, matching the blocking form.
        ''' </summary>
        Public Overloads Sub SelectlatestByApikeyAsync(ByVal apikey As String, ByVal pagesize As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectlatestByApikeyOperationCompleted Is Nothing) Then
                Me.SelectlatestByApikeyOperationCompleted = AddressOf Me.OnSelectlatestByApikeyOperationCompleted
            End If
            Me.InvokeAsync("SelectlatestByApikey", New Object() {apikey, pagesize, status, statusmessage}, Me.SelectlatestByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectlatestByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectlatestByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectlatestByApikeyCompleted(Me, New SelectlatestByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of SelectlatestByApikey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/SelectlatestByLoginInfo", RequestNamespace:="http://ap"& _ 
            "i.kavenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectlatestByLoginInfo(ByVal username As String, ByVal password As String, ByVal pagesize As Integer, ByRef status As Integer, ByRef statusmessage As String) As ApiSelect()
            ' Five values; pagesize sits at index 2, behind the two login values.
            Dim results() As Object = Me.Invoke("SelectlatestByLoginInfo", New Object() {username, password, pagesize, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),ApiSelect())
        End Function
        
        Public Overloads Sub SelectlatestByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal pagesize As Integer, ByVal status As Integer, ByVal statusmessage As String)
            Me.SelectlatestByLoginInfoAsync(username, password, pagesize, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub SelectlatestByLoginInfoAsync(ByVal username As String, ByVal password As String, ByVal pagesize As Integer, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.SelectlatestByLoginInfoOperationCompleted Is Nothing) Then
                Me.SelectlatestByLoginInfoOperationCompleted = AddressOf Me.OnSelectlatestByLoginInfoOperationCompleted
            End If
            ' Sends the same five values. The records then arrive in
            ' SelectlatestByLoginInfoCompletedEventArgs.Result.
            Me.InvokeAsync("SelectlatestByLoginInfo", New Object() {username, password, pagesize, status, statusmessage}, Me.SelectlatestByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectlatestByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelectlatestByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectlatestByLoginInfoCompleted(Me, New SelectlatestByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an array of Long message ids and returns an Integer array, in the same shape as
        ''' GetStatusByApikey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/CancelByApikey", RequestNamespace:="http://api.kaveneg"& _ 
            "ar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelByApikey(ByVal apikey As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As Integer()
            ' messageid takes the same Long array as GetStatusByApikey, so ids returned by the
            ' send methods can be passed straight here.
            Dim results() As Object = Me.Invoke("CancelByApikey", New Object() {apikey, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' An Integer array from the service. As with the status lookups, nothing here ties
            ' each entry to an id that was sent.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub CancelByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.CancelByApikeyAsync(apikey, messageid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' This starts a service call. Stopping it before it finishes in turn needs CancelAsync
        ''' with the userState given here.
        ''' </summary>
        Public Overloads Sub CancelByApikeyAsync(ByVal apikey As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.CancelByApikeyOperationCompleted Is Nothing) Then
                Me.CancelByApikeyOperationCompleted = AddressOf Me.OnCancelByApikeyOperationCompleted
            End If
            Me.InvokeAsync("CancelByApikey", New Object() {apikey, messageid, status, statusmessage}, Me.CancelByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelByApikeyCompleted(Me, New CancelByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of CancelByApikey. This cancels messages on the service; it is unrelated
        ''' to CancelAsync, which only stops a pending call on this client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/CancelByLoginInfo", RequestNamespace:="http://api.kaven"& _ 
            "egar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelByLoginInfo(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByRef status As Integer, ByRef statusmessage As String) As Integer()
            ' Five values, as in GetStatusByLoginInfo, with the id array at index 2.
            Dim results() As Object = Me.Invoke("CancelByLoginInfo", New Object() {userName, password, messageid, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub CancelByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String)
            Me.CancelByLoginInfoAsync(userName, password, messageid, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the login-info cancel. Its outcome arrives only through
        ''' CancelByLoginInfoCompleted.
        ''' </summary>
        Public Overloads Sub CancelByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal messageid() As Long, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.CancelByLoginInfoOperationCompleted Is Nothing) Then
                Me.CancelByLoginInfoOperationCompleted = AddressOf Me.OnCancelByLoginInfoOperationCompleted
            End If
            Me.InvokeAsync("CancelByLoginInfo", New Object() {userName, password, messageid, status, statusmessage}, Me.CancelByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelByLoginInfoCompleted(Me, New CancelByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lineNumber is a String and isread a Short; both are passed through unchanged. Returns
        ''' ApiReceive records.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/ReceiveByApikey", RequestNamespace:="http://api.kaveneg"& _ 
            "ar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceiveByApikey(ByVal apikey As String, ByVal lineNumber As String, ByVal isread As Short, ByRef status As Integer, ByRef statusmessage As String) As ApiReceive()
            ' isread is boxed as a Short. Changing its type in the signature changes the XML type
            ' the serializer writes.
            Dim results() As Object = Me.Invoke("ReceiveByApikey", New Object() {apikey, lineNumber, isread, status, statusmessage})
            ' Example: ReceiveByApikey(k, line, 1, s, m) sends isread as the Short 1 at index 2
            ' and lineNumber as text at index 1.
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' An ApiReceive array. Records lack the status, statustext and cost members that
            ' ApiSelect has.
            Return CType(results(0),ApiReceive())
        End Function
        
        ''' <summary>
        ''' With Option Strict Off, an Integer passed for isread is narrowed to Short without a
        ''' cast, and a value outside the Short range, such as 40000, throws OverflowException at
        ''' the call.
        ''' </summary>
        Public Overloads Sub ReceiveByApikeyAsync(ByVal apikey As String, ByVal lineNumber As String, ByVal isread As Short, ByVal status As Integer, ByVal statusmessage As String)
            Me.ReceiveByApikeyAsync(apikey, lineNumber, isread, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub ReceiveByApikeyAsync(ByVal apikey As String, ByVal lineNumber As String, ByVal isread As Short, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.ReceiveByApikeyOperationCompleted Is Nothing) Then
                Me.ReceiveByApikeyOperationCompleted = AddressOf Me.OnReceiveByApikeyOperationCompleted
            End If
            Me.InvokeAsync("ReceiveByApikey", New Object() {apikey, lineNumber, isread, status, statusmessage}, Me.ReceiveByApikeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceiveByApikeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReceiveByApikeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceiveByApikeyCompleted(Me, New ReceiveByApikeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of ReceiveByApikey with the same lineNumber and isread parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/ReceiveByLoginInfo", RequestNamespace:="http://api.kave"& _ 
            "negar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceiveByLoginInfo(ByVal userName As String, ByVal password As String, ByVal lineNumber As String, ByVal isread As Short, ByRef status As Integer, ByRef statusmessage As String) As ApiReceive()
            ' lineNumber is a String, so leading zeros or a plus sign are sent exactly as typed.
            ' No numeric parsing happens here.
            Dim results() As Object = Me.Invoke("ReceiveByLoginInfo", New Object() {userName, password, lineNumber, isread, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),ApiReceive())
        End Function
        
        Public Overloads Sub ReceiveByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal lineNumber As String, ByVal isread As Short, ByVal status As Integer, ByVal statusmessage As String)
            Me.ReceiveByLoginInfoAsync(userName, password, lineNumber, isread, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub ReceiveByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal lineNumber As String, ByVal isread As Short, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.ReceiveByLoginInfoOperationCompleted Is Nothing) Then
                Me.ReceiveByLoginInfoOperationCompleted = AddressOf Me.OnReceiveByLoginInfoOperationCompleted
            End If
            ' Six values; lineNumber and isread sit at indexes 2 and 3 behind the login values.
            Me.InvokeAsync("ReceiveByLoginInfo", New Object() {userName, password, lineNumber, isread, status, statusmessage}, Me.ReceiveByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceiveByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReceiveByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceiveByLoginInfoCompleted(Me, New ReceiveByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single Long. On a fault the SoapException escapes and no credit value is
        ''' returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/RemainCreditByApiKey", RequestNamespace:="http://api.ka"& _ 
            "venegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemainCreditByApiKey(ByVal apikey As String, ByRef status As Integer, ByRef statusmessage As String) As Long
            ' apikey plus the status pair: three values out, and a response read at three
            ' positions.
            Dim results() As Object = Me.Invoke("RemainCreditByApiKey", New Object() {apikey, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            ' If results(0) were Nothing, CType would give 0, the same value as a real zero
            ' balance. Check status before acting on it.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub RemainCreditByApiKeyAsync(ByVal apikey As String, ByVal status As Integer, ByVal statusmessage As String)
            Me.RemainCreditByApiKeyAsync(apikey, status, statusmessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The credit value arrives as a Long in
        ''' RemainCreditByApiKeyCompletedEventArgs.Result.
        ''' </summary>
        Public Overloads Sub RemainCreditByApiKeyAsync(ByVal apikey As String, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.RemainCreditByApiKeyOperationCompleted Is Nothing) Then
                Me.RemainCreditByApiKeyOperationCompleted = AddressOf Me.OnRemainCreditByApiKeyOperationCompleted
            End If
            Me.InvokeAsync("RemainCreditByApiKey", New Object() {apikey, status, statusmessage}, Me.RemainCreditByApiKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemainCreditByApiKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemainCreditByApiKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemainCreditByApiKeyCompleted(Me, New RemainCreditByApiKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Login-info form of RemainCreditByApiKey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.kavenegar.com/RemainCreditByLoginInfo", RequestNamespace:="http://ap"& _ 
            "i.kavenegar.com/", ResponseNamespace:="http://api.kavenegar.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemainCreditByLoginInfo(ByVal userName As String, ByVal password As String, ByRef status As Integer, ByRef statusmessage As String) As Long
            ' Four values. userName and password replace apikey, and everything after them shifts
            ' by one.
            Dim results() As Object = Me.Invoke("RemainCreditByLoginInfo", New Object() {userName, password, status, statusmessage})
            status = CType(results(1),Integer)
            statusmessage = CType(results(2),String)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub RemainCreditByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal status As Integer, ByVal statusmessage As String)
            Me.RemainCreditByLoginInfoAsync(userName, password, status, statusmessage, Nothing)
        End Sub
        
        Public Overloads Sub RemainCreditByLoginInfoAsync(ByVal userName As String, ByVal password As String, ByVal status As Integer, ByVal statusmessage As String, ByVal userState As Object)
            If (Me.RemainCreditByLoginInfoOperationCompleted Is Nothing) Then
                Me.RemainCreditByLoginInfoOperationCompleted = AddressOf Me.OnRemainCreditByLoginInfoOperationCompleted
            End If
            ' The delegate passed here leads to OnRemainCreditByLoginInfoOperationCompleted, the
            ' last of the per-operation handlers.
            Me.InvokeAsync("RemainCreditByLoginInfo", New Object() {userName, password, status, statusmessage}, Me.RemainCreditByLoginInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemainCreditByLoginInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemainCreditByLoginInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemainCreditByLoginInfoCompleted(Me, New RemainCreditByLoginInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Stops the pending call started with this userState. If a handler is attached, the call's
        ''' Completed event still fires, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards. A call through a v1-typed reference binds here and one through a
            ' base-typed reference binds to the base method, so both reach the same code.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rules above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing and String.Empty return False without parsing. Any other string goes to the
            ' Uri constructor, which throws UriFormatException for relative or malformed text.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                ' Treating an empty address as remote means an empty setting makes the constructor
                ' mark the credential choice explicit, so later Url changes never touch
                ' UseDefaultCredentials.
                Return false
            End If
            ' An address without an explicit port gets the scheme default, 80 for http and 443 for
            ' https, so such an address is never local here.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            ' Both parts must hold. Example: localhost on port 8080 returns True, while localhost
            ' on port 80 returns False. The host is compared as text ignoring case, so a loopback
            ' IP or a machine name is not treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The scheme is not checked. https on localhost port 44300 counts as local just
                ' like http on port 8080.
                Return true
            End If
            ' Reached for every other host and for any port below 1024. Examples are localhost on
            ' port 443, or a remote host on 8080.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Data types of the service, in its namespace. Each property name is its element name, so the
    ''' names keep the service's lower-case spelling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.kavenegar.com/")>  _
    Public Class ApiProvincies
        
        ''' <summary>
        ''' The XML serializer reads and writes the public provinceid property, not this field, so
        ''' renaming the field leaves the wire format unchanged. SerializableAttribute-based
        ''' serialisation does record field names, so renaming it changes that form.
        ''' </summary>
        Private provinceidField As Integer
        
        Private nameField As String
        
        Private permanentcellcountField As Long
        
        Private temporarycellcountField As Long
        
        ''' <summary>
        ''' An Integer value type. If the response lacks this element the property keeps 0, the same
        ''' value a real id of zero would give.
        ''' </summary>
        Public Property provinceid() As Integer
            Get
                Return Me.provinceidField
            End Get
            Set
                Me.provinceidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the numeric members, name is Nothing rather than a default value when its element
        ''' is absent.
        ''' </summary>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long. Assigning it to an Integer variable under Option Strict Off narrows without a
        ''' cast and throws OverflowException for counts beyond the Integer range.
        ''' </summary>
        Public Property permanentcellcount() As Long
            Get
                Return Me.permanentcellcountField
            End Get
            Set
                Me.permanentcellcountField = value
            End Set
        End Property
        
        Public Property temporarycellcount() As Long
            Get
                Return Me.temporarycellcountField
            End Get
            Set
                Me.temporarycellcountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Element type of the array CityInfo returns. It has the same four members as ApiProvincies
    ''' with cityid in place of provinceid, but the two types are unrelated, so an array of one
    ''' cannot be cast to an array of the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.kavenegar.com/")>  _
    Public Class ApiCities
        
        ''' <summary>
        ''' CityInfo takes a provinceid, but each returned record carries only its own cityid. It
        ''' does not record which province it was requested for.
        ''' </summary>
        Private cityidField As Integer
        
        Private nameField As String
        
        Private permanentcellcountField As Long
        
        Private temporarycellcountField As Long
        
        Public Property cityid() As Integer
            Get
                Return Me.cityidField
            End Get
            Set
                Me.cityidField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property permanentcellcount() As Long
            Get
                Return Me.permanentcellcountField
            End Get
            Set
                Me.permanentcellcountField = value
            End Set
        End Property
        
        Public Property temporarycellcount() As Long
            Get
                Return Me.temporarycellcountField
            End Get
            Set
                Me.temporarycellcountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Written to XML as the member name, not the number. Reordering members changes their numeric
    ''' values 0, 1 and 2 but not the XML, while renaming one changes what the service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.kavenegar.com/")>  _
    Public Enum BulkRecipientType
        
        ''' <summary>
        ''' Value 0, the default of any BulkRecipientType variable. A caller who never assigns
        ''' recipientKind sends this member.
        ''' </summary>
        PermanentCells
        
        TemporaryCells
        
        ''' <summary>
        ''' Value 2. The enum has no Flags attribute, so combining members with Or gives a number
        ''' that is not a defined member and cannot be serialised by name.
        ''' </summary>
        AllCells
    End Enum
    
    ''' <summary>
    ''' Record type returned by all six select operations: by api key and by login info, each in
    ''' plain, outbox and latest forms. Its eight members are filled from matching child elements,
    ''' and any element the response lacks leaves its member at the default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.kavenegar.com/")>  _
    Public Class ApiSelect
        
        ''' <summary>
        ''' A Long, the same width as the ids the send methods return and the messageid arrays that
        ''' GetStatus and Cancel take.
        ''' </summary>
        Private messageidField As Long
        
        Private messageField As String
        
        Private statusField As Integer
        
        Private statustextField As String
        
        Private senderField As String
        
        Private receptorField As String
        
        ''' <summary>
        ''' A Long stored without conversion. The property exposes the raw number exactly as the
        ''' response gives it.
        ''' </summary>
        Private dateField As Long
        
        Private costField As Integer
        
        Public Property messageid() As Long
            Get
                Return Me.messageidField
            End Get
            Set
                Me.messageidField = value
            End Set
        End Property
        
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A per-record status, separate from the ByRef status of the call that returned the
        ''' record. Both are Integer, so keep them apart by where they came from.
        ''' </summary>
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property statustext() As String
            Get
                Return Me.statustextField
            End Get
            Set
                Me.statustextField = value
            End Set
        End Property
        
        Public Property sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        Public Property receptor() As String
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the VB keyword Date. The identifier, and so the element name, is
        ''' date, and callers write .date to reach it.
        ''' </summary>
        Public Property [date]() As Long
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer. Summing cost over many records can pass the Integer range, and VB's checked
        ''' arithmetic then throws OverflowException.
        ''' </summary>
        Public Property cost() As Integer
            Get
                Return Me.costField
            End Get
            Set
                Me.costField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Records from ReceiveByApikey and ReceiveByLoginInfo: the five members shared with ApiSelect,
    ''' without status, statustext or cost. The two classes share no base type, so code for one
    ''' cannot take the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.kavenegar.com/")>  _
    Public Class ApiReceive
        
        Private messageidField As Long
        
        Private messageField As String
        
        Private senderField As String
        
        Private receptorField As String
        
        Private dateField As Long
        
        Public Property messageid() As Long
            Get
                Return Me.messageidField
            End Get
            Set
                Me.messageidField = value
            End Set
        End Property
        
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        Public Property receptor() As String
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same escaped name as in ApiSelect. The value is passed through as a raw Long.
        ''' </summary>
        Public Property [date]() As Long
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for SendAdvanceCompleted. sender is the v1 instance, because
    ''' OnSendAdvanceOperationCompleted raises the event with Me, and e wraps that call's results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendAdvanceCompletedEventHandler(ByVal sender As Object, ByVal e As SendAdvanceCompletedEventArgs)
    
    ''' <summary>
    ''' Carries one finished SendAdvanceAsync call. Result, status and statusmessage all read the
    ''' results array produced for the call, at the same positions the blocking SendAdvance uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendAdvanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reference passed to the constructor, with no copy taken. Nothing in the class
        ''' writes to it afterwards.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these args. Handlers receive them but
        ''' cannot build their own.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores Error, Cancelled and UserState. It also supplies the check
            ' each property below runs first.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' Throws before results is touched. It raises a TargetInvocationException wrapping
                ' Error when the call failed, or InvalidOperationException when it was cancelled.
                ' A handler should test e.Error and e.Cancelled before reading any of the three
                ' properties.
                Me.RaiseExceptionIfNecessary
                ' If results(0) were Nothing, CType would give 0 for a Long, so a missing value
                ' and a real 0 look the same.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 1 holds the status from the response, the value a blocking call would have written
        ''' into its ByRef status.
        ''' </summary>
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        ''' <summary>
        ''' Guarded like Result. After a failure, reading it throws instead of returning text, so a
        ''' handler that logs failures should take the details from e.Error.
        ''' </summary>
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A String needs no unboxing. CType only types the element and leaves Nothing as
                ' Nothing.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ProvinceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ProvinceInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Args for ProvinceInfoAsync. Its Result is an array of ApiProvincies, with the same Nothing
    ''' caveat as the blocking ProvinceInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProvinceInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiProvincies()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array held in results itself. Every handler of the event gets the
                ' same args object, so changes one handler makes to the elements are seen by the
                ' others.
                Return CType(Me.results(0),ApiProvincies())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CityInfoCompletedEventHandler(ByVal sender As Object, ByVal e As CityInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CityInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiCities()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiCities())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendRandomBulkByApiKeyCompletedEventHandler(ByVal sender As Object, ByVal e As SendRandomBulkByApiKeyCompletedEventArgs)
    
    ''' <summary>
    ''' Result is the Long array of the random bulk send. Like the other per-operation args it
    ''' stores only the results array, and the base class holds the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendRandomBulkByApiKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendSequentialBulkByApiKeyCompletedEventHandler(ByVal sender As Object, ByVal e As SendSequentialBulkByApiKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSequentialBulkByApiKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendSimpleByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSimpleByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendSimpleByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSimpleByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendArrayByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SendArrayByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendArrayByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendArrayByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SendArrayByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendArrayByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendPostalCodeByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SendPostalCodeByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendPostalCodeByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CountPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As CountPostalCodeCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike the array-valued args, Result here is a Long, so reading it never yields Nothing,
    ''' though it still throws after a failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CountPostalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetStatusByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusByApikeyCompletedEventArgs)
    
    ''' <summary>
    ''' Result is an Integer array, as in the cancel args. The classes differ by name only, so a
    ''' handler for one event does not compile against the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatusByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetStatusByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatusByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SelectByApikeyCompletedEventArgs)
    
    ''' <summary>
    ''' Each of the six select operations has its own args class, even though all of them expose an
    ''' ApiSelect array. Their only shared base is AsyncCompletedEventArgs, so common code can read
    ''' Error, Cancelled and UserState through it, but not Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SelectByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectoutboxByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SelectoutboxByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectoutboxByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectoutboxByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SelectoutboxByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectoutboxByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectlatestByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As SelectlatestByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectlatestByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SelectlatestByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SelectlatestByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SelectlatestByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiSelect()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiSelect())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CancelByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As CancelByApikeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CancelByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As CancelByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ReceiveByApikeyCompletedEventHandler(ByVal sender As Object, ByVal e As ReceiveByApikeyCompletedEventArgs)
    
    ''' <summary>
    ''' Result is an ApiReceive array. Status and status text for the whole call come through the
    ''' status and statusmessage properties below, not from the records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReceiveByApikeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiReceive()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiReceive())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ReceiveByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ReceiveByLoginInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReceiveByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApiReceive()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApiReceive())
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RemainCreditByApiKeyCompletedEventHandler(ByVal sender As Object, ByVal e As RemainCreditByApiKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemainCreditByApiKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A Long again. If results(0) were Nothing it would read as 0, so check status
                ' before trusting a zero.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RemainCreditByLoginInfoCompletedEventHandler(ByVal sender As Object, ByVal e As RemainCreditByLoginInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Like every args class here, it reads results(0), (1) and (2). All three of its properties
    ''' depend on the response keeping that layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemainCreditByLoginInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property statusmessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
End Namespace
