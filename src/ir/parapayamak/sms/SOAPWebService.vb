' Wraps a remote SOAP messaging service in one client class. Each public method packs its
' arguments into an ordered object array, sends it through the base protocol's Invoke or
' InvokeAsync, and casts the first element of the reply to its declared return type. Every
' operation has three forms: a blocking call, an asynchronous overload that forwards Nothing as
' user state, and an asynchronous overload that lazily creates a per-operation completion delegate
' and hands it to InvokeAsync. When a background call ends, that delegate wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event, but only if a handler is attached. The constructor reads the endpoint address from
' application settings, and the shadowed Url and UseDefaultCredentials properties share one flag,
' so default credentials chosen automatically for a local endpoint are dropped again when the
' address moves to a non-local one.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.parapayamak.sms
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding that every operation below belongs to. XmlInclude
    ''' adds ResultBase to the types the XML serializer knows when it builds serializers for this
    ''' client, so elements of that type can be mapped in requests and replies. DebuggerStepThrough
    ''' makes the debugger step over these members unless a breakpoint is set inside them. No
    ''' session or login state is kept: the four account values are sent again with every call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SOAPWebServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResultBase))>  _
    Public Class SOAPWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback field per operation, each left Nothing until the first
        ''' asynchronous call of that operation creates it; later asynchronous calls of the same
        ''' operation reuse that delegate instance.
        ''' </summary>
        Private SendArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendArrayLikeToLikeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendArrayScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendNumberGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendNumberGroupScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNumberGroupDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertNumberInNumberGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxMessageWithNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxMessageWithInboxIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registerNaturalPersonNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private registerLegalPersonNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getNumberInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each of these delegate fields is read only by its own state-taking Async overload and
        ''' always points at that operation's own On...OperationCompleted handler, so completions of
        ''' different operations never cross.
        ''' </summary>
        Private otpOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when UseDefaultCredentials counts as the caller's own choice, False when the
        ''' constructor set it automatically for a local endpoint; the Url setter only reverts the
        ''' automatic case and leaves an explicit choice alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so the protocol's defaults, including its initial
            ' Url and credential settings, exist before this constructor overrides them.
            MyBase.New
            ' Goes through the shadowed Url setter, which looks at the current MyBase.Url before
            ' storing. When that starting value is Nothing, IsLocalFileSystemWebService returns
            ' False, the whole condition short-circuits, and only the configured address is
            ' stored.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_parapayamak_sms_SOAPWebService
            ' Local means host localhost with a port of 1024 or higher. For example, localhost on
            ' port 8080 takes this branch, while localhost on plain http with no port (port 80)
            ' and any remote host take the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed UseDefaultCredentials setter, which sets the flag to
                ' True. The next line must come after it to mark the choice as automatic; swapping
                ' them would leave the flag True, and a later move to a remote Url would keep
                ' default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credential setting stays at the base default but is
                ' treated as explicit, so no later Url change will alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides: code holding this object through a base-class reference
        ''' calls the base Url directly and skips the credential handling below. Only calls made
        ''' through the SOAPWebService type run this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, the credentials were
                ' set automatically, and the new address is not local. Example: from localhost on
                ' port 8080 to a remote host clears default credentials; from there to localhost
                ' on port 9090 keeps them; after the caller set UseDefaultCredentials themselves,
                ' nothing changes. AndAlso stops at the first False, so the new value is parsed
                ' only when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; assigning through
                    ' Me.UseDefaultCredentials would mark the choice explicit and stop later Url
                    ' changes from adjusting it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check needs the previous
                ' value still sitting in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property counts as the caller's decision, even one that
        ''' writes the value already in place, and from then on the Url setter leaves credentials
        ''' alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever sets this flag back to False. Once a caller assigns
                ' the property, the automatic revert in the Url setter is off for the life of the
                ' object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendArrayCompleted As SendArrayCompletedEventHandler
        
        '''<remarks/>
        Public Event SendArrayLikeToLikeCompleted As SendArrayLikeToLikeCompletedEventHandler
        
        '''<remarks/>
        Public Event SendItemCompleted As SendItemCompletedEventHandler
        
        '''<remarks/>
        Public Event SendArrayScheduleCompleted As SendArrayScheduleCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageIDCompleted As GetMessageIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SendNumberGroupCompleted As SendNumberGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event SendNumberGroupScheduleCompleted As SendNumberGroupScheduleCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNumberGroupDataCompleted As GetNumberGroupDataCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertNumberInNumberGroupCompleted As InsertNumberInNumberGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxMessageCompleted As GetInboxMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxMessageWithNumberCompleted As GetInboxMessageWithNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUserInfoCompleted As GetUserInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxMessageWithInboxIDCompleted As GetInboxMessageWithInboxIDCompletedEventHandler
        
        '''<remarks/>
        Public Event registerNaturalPersonNumberCompleted As registerNaturalPersonNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event registerLegalPersonNumberCompleted As registerLegalPersonNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event getNumberInfoCompleted As getNumberInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event otpCompleted As otpCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendArray", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArray(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long) As Long()
            ' Invoke finds this method's SOAP metadata by the name string, which must therefore
            ' match the method name. It writes the nine values as child elements of a wrapper
            ' element, in exactly this order, posts the request and returns the deserialized reply
            ' parts. Reordering the array or the parameters changes the request the service
            ' receives.
            Dim results() As Object = Me.Invoke("SendArray", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID})
            ' Index 0 holds the operation's return value. A SOAP fault or transport error surfaces
            ' as an exception from Invoke before this line runs. A reply part of Nothing passes
            ' through CType as Nothing, so callers should allow for a Nothing array as well as an
            ' empty one.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendArrayAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long)
            ' Passing Nothing as userState leaves the completion with no state object, so callers
            ' cannot tell this call apart from other pending SendArray calls in their Completed
            ' handler.
            Me.SendArrayAsync(WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendArrayAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long, ByVal userState As Object)
            ' The delegate is built on the first asynchronous SendArray call and then reused. The
            ' check is not synchronized, so two first calls on different threads may each create
            ' one; both target the same handler, and the field keeps whichever was written last.
            If (Me.SendArrayOperationCompleted Is Nothing) Then
                Me.SendArrayOperationCompleted = AddressOf Me.OnSendArrayOperationCompleted
            End If
            ' InvokeAsync returns at once while the request runs in the background. When it ends
            ' with a reply, an error or a cancellation, the base class calls the delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context that was
            ' current when this call was made.
            Me.InvokeAsync("SendArray", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID}, Me.SendArrayOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion as Object. The cast inside depends on the base class handing
        ''' over an InvokeCompletedEventArgs, which is the argument type it uses for these
        ''' callbacks.
        ''' </summary>
        Private Sub OnSendArrayOperationCompleted(ByVal arg As Object)
            ' SendArrayCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the SendArrayCompleted event. With no handler attached it is Nothing, and the
            ' outcome, including any error, is discarded without notice.
            If (Not (Me.SendArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args type. A handler should check Error and Cancelled before using the result,
                ' since a failed or cancelled call has no usable reply.
                RaiseEvent SendArrayCompleted(Me, New SendArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendArrayLikeToLike", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArrayLikeToLike(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody() As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long) As Long()
            ' Same layout as SendArray except that MessageBody is an array of strings.
            ' RecipientNumber and MessageBody go out as two independent sequences, and this client
            ' does not compare their lengths or check for empty arrays.
            Dim results() As Object = Me.Invoke("SendArrayLikeToLike", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID})
            ' The reply is cast to Long(), the same shape SendArray returns. Any pairing between
            ' returned positions and input positions comes from the service, not from this class.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendArrayLikeToLikeAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody() As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long)
            Me.SendArrayLikeToLikeAsync(WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendArrayLikeToLikeAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody() As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal CheckingMessageID() As Long, ByVal userState As Object)
            ' Same lazy creation as for SendArray, but with this operation's own field and
            ' handler. A SendArrayLikeToLike completion therefore raises only
            ' SendArrayLikeToLikeCompleted, never SendArrayCompleted.
            If (Me.SendArrayLikeToLikeOperationCompleted Is Nothing) Then
                Me.SendArrayLikeToLikeOperationCompleted = AddressOf Me.OnSendArrayLikeToLikeOperationCompleted
            End If
            ' The operation name passed here must match the synchronous method's name. The base
            ' class uses it to find the SOAP metadata for the asynchronous request as well.
            Me.InvokeAsync("SendArrayLikeToLike", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID}, Me.SendArrayLikeToLikeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendArrayLikeToLikeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendArrayLikeToLikeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on whatever thread the base class posts the completion to. For a call
                ' started on a thread with a UI synchronization context, that is the starting UI
                ' thread, so handlers there may touch UI objects directly.
                RaiseEvent SendArrayLikeToLikeCompleted(Me, New SendArrayLikeToLikeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendItem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendItem(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal CheckingMessageID As Long) As Long
            ' Single-recipient form: RecipientNumber and CheckingMessageID are scalars here rather
            ' than arrays. IsFlashMessage is a Boolean, so it is written as an XML boolean
            ' element, whereas SendArray and SendArrayLikeToLike send their IsFlashMessage as a
            ' string.
            Dim results() As Object = Me.Invoke("SendItem", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID})
            ' If the reply part were Nothing, CType would turn it into 0. A returned 0 therefore
            ' cannot be told apart from a missing value by this method alone.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendItemAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal CheckingMessageID As Long)
            Me.SendItemAsync(WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendItemAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal CheckingMessageID As Long, ByVal userState As Object)
            ' SendItem keeps its own callback field, so mixing SendItem with the array-based sends
            ' on one client object keeps their completions on their own events.
            If (Me.SendItemOperationCompleted Is Nothing) Then
                Me.SendItemOperationCompleted = AddressOf Me.OnSendItemOperationCompleted
            End If
            ' The userState given here comes back unchanged in
            ' SendItemCompletedEventArgs.UserState. That is how a caller with several SendItem
            ' calls pending matches each completion to its request.
            Me.InvokeAsync("SendItem", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, CheckingMessageID}, Me.SendItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendItemCompletedEventArgs receives the raw Results array; reading the single
                ' Long out of it happens in that args type, not here.
                RaiseEvent SendItemCompleted(Me, New SendItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendArraySchedule", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendArraySchedule(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer) As Long
            ' The send time travels as five separate Integers after the message fields, thirteen
            ' values in all. Nothing here validates them, so a value such as Month 13 or Minute 75
            ' reaches the service as given, and no time zone or calendar is attached.
            Dim results() As Object = Me.Invoke("SendArraySchedule", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, Year, Month, Day, Hour, Minute})
            ' Unlike SendArray, a single Long comes back for the whole scheduled batch, not one
            ' value per recipient.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendArrayScheduleAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer)
            Me.SendArrayScheduleAsync(WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, Year, Month, Day, Hour, Minute, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendArrayScheduleAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal RecipientNumber() As String, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As String, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer, ByVal userState As Object)
            ' Lazily creates the SendArraySchedule callback, independent of the immediate-send
            ' operations' fields.
            If (Me.SendArrayScheduleOperationCompleted Is Nothing) Then
                Me.SendArrayScheduleOperationCompleted = AddressOf Me.OnSendArrayScheduleOperationCompleted
            End If
            ' The array passed here must keep the same thirteen-value order as the synchronous
            ' call, or the scheduled request would carry shifted date fields.
            Me.InvokeAsync("SendArraySchedule", New Object() {WSID, UserName, Password, Domain, RecipientNumber, MessageBody, SpecialNumber, IsFlashMessage, Year, Month, Day, Hour, Minute}, Me.SendArrayScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendArrayScheduleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendArrayScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendArrayScheduleCompletedEventArgs carries the same Results array that the
                ' synchronous method would cast to Long.
                RaiseEvent SendArrayScheduleCompleted(Me, New SendArrayScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageID(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal CheckingMessageID() As Long) As Long()
            ' Sends only the four account values plus CheckingMessageID. The reply's first part is
            ' cast to Long() without further checks on length or content.
            Dim results() As Object = Me.Invoke("GetMessageID", New Object() {WSID, UserName, Password, Domain, CheckingMessageID})
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageIDAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal CheckingMessageID() As Long)
            Me.GetMessageIDAsync(WSID, UserName, Password, Domain, CheckingMessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageIDAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal CheckingMessageID() As Long, ByVal userState As Object)
            ' Lazy creation of the GetMessageID callback, separate from every send operation so
            ' its results cannot be mistaken for a send's reply.
            If (Me.GetMessageIDOperationCompleted Is Nothing) Then
                Me.GetMessageIDOperationCompleted = AddressOf Me.OnGetMessageIDOperationCompleted
            End If
            ' Like the other asynchronous calls, this returns before the service answers; the
            ' CheckingMessageID array should not be changed until the completion arrives, since it
            ' is serialized on the background request.
            Me.InvokeAsync("GetMessageID", New Object() {WSID, UserName, Password, Domain, CheckingMessageID}, Me.GetMessageIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetMessageIDCompletedEventArgs receives the Results array as is; UserState lets
                ' a caller tie it back to the set of values it asked about.
                RaiseEvent GetMessageIDCompleted(Me, New GetMessageIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal MessageID() As Long) As Long()
            ' Takes an array of Long values and returns an array of Long. The codes inside are
            ' passed on without interpretation; their meaning is defined by the service.
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {WSID, UserName, Password, Domain, MessageID})
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal MessageID() As Long)
            Me.GetMessageStatusAsync(WSID, UserName, Password, Domain, MessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal MessageID() As Long, ByVal userState As Object)
            ' Lazy creation of the status-query callback; calling GetMessageStatusAsync many times
            ' reuses the single delegate built here.
            If (Me.GetMessageStatusOperationCompleted Is Nothing) Then
                Me.GetMessageStatusOperationCompleted = AddressOf Me.OnGetMessageStatusOperationCompleted
            End If
            ' Each call gets its own background request even with the same MessageID array, so
            ' polling repeatedly produces one GetMessageStatusCompleted event per call.
            Me.InvokeAsync("GetMessageStatus", New Object() {WSID, UserName, Password, Domain, MessageID}, Me.GetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers for this event run once per completed status request, including failed
                ' ones, where Error is set instead of a usable result.
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendNumberGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendNumberGroup(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean) As Long
            ' The group identifiers form an array, while the message, sender number and both flags
            ' are single values. IsFlashMessage and DontSendToRepeatedNumber are written as XML
            ' booleans.
            Dim results() As Object = Me.Invoke("SendNumberGroup", New Object() {WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber})
            ' One Long comes back for the whole group send, read from index 0 like the other
            ' scalar replies.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendNumberGroupAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean)
            Me.SendNumberGroupAsync(WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendNumberGroupAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean, ByVal userState As Object)
            ' Lazy creation of the SendNumberGroup callback.
            If (Me.SendNumberGroupOperationCompleted Is Nothing) Then
                Me.SendNumberGroupOperationCompleted = AddressOf Me.OnSendNumberGroupOperationCompleted
            End If
            ' Nine values in the same order as the synchronous SendNumberGroup call; the order of
            ' the two Booleans at the end matters, since swapping them would swap their meaning on
            ' the wire.
            Me.InvokeAsync("SendNumberGroup", New Object() {WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber}, Me.SendNumberGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendNumberGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendNumberGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendNumberGroupCompletedEventArgs is built only when a handler is attached, so
                ' an unobserved group send leaves no trace of its reply.
                RaiseEvent SendNumberGroupCompleted(Me, New SendNumberGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendNumberGroupSchedule", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendNumberGroupSchedule(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer) As Long
            ' Combines the nine SendNumberGroup values with the five date Integers of
            ' SendArraySchedule, fourteen values in all. As with SendArraySchedule, the date parts
            ' are not validated here.
            Dim results() As Object = Me.Invoke("SendNumberGroupSchedule", New Object() {WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber, Year, Month, Day, Hour, Minute})
            ' Returns a single Long for the scheduled group send.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendNumberGroupScheduleAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer)
            Me.SendNumberGroupScheduleAsync(WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber, Year, Month, Day, Hour, Minute, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendNumberGroupScheduleAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID() As Long, ByVal MessageBody As String, ByVal SpecialNumber As String, ByVal IsFlashMessage As Boolean, ByVal DontSendToRepeatedNumber As Boolean, ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer, ByVal Hour As Integer, ByVal Minute As Integer, ByVal userState As Object)
            ' Lazy creation of the scheduled group-send callback, kept apart from the immediate
            ' group send's field.
            If (Me.SendNumberGroupScheduleOperationCompleted Is Nothing) Then
                Me.SendNumberGroupScheduleOperationCompleted = AddressOf Me.OnSendNumberGroupScheduleOperationCompleted
            End If
            ' The fourteen-value array mirrors the synchronous method exactly; the date Integers
            ' must stay after DontSendToRepeatedNumber.
            Me.InvokeAsync("SendNumberGroupSchedule", New Object() {WSID, UserName, Password, Domain, NumberGroupID, MessageBody, SpecialNumber, IsFlashMessage, DontSendToRepeatedNumber, Year, Month, Day, Hour, Minute}, Me.SendNumberGroupScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendNumberGroupScheduleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendNumberGroupScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendNumberGroupScheduleCompleted(Me, New SendNumberGroupScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNumberGroupData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNumberGroupData(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String) As NumberGroupItem()
            ' Sends only the four account values. The XML serializer builds the NumberGroupItem
            ' objects from the reply; if the reply part is Nothing, the cast passes Nothing
            ' through, so callers iterating the result should check for it first.
            Dim results() As Object = Me.Invoke("GetNumberGroupData", New Object() {WSID, UserName, Password, Domain})
            Return CType(results(0),NumberGroupItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNumberGroupDataAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String)
            Me.GetNumberGroupDataAsync(WSID, UserName, Password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNumberGroupDataAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal userState As Object)
            ' Lazy creation of the group-data callback.
            If (Me.GetNumberGroupDataOperationCompleted Is Nothing) Then
                Me.GetNumberGroupDataOperationCompleted = AddressOf Me.OnGetNumberGroupDataOperationCompleted
            End If
            ' Only four values are sent, so the request body is the same for every call with the
            ' same account values.
            Me.InvokeAsync("GetNumberGroupData", New Object() {WSID, UserName, Password, Domain}, Me.GetNumberGroupDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNumberGroupDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNumberGroupDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The deserialized NumberGroupItem array reaches handlers inside
                ' GetNumberGroupDataCompletedEventArgs, built fresh for each completion.
                RaiseEvent GetNumberGroupDataCompleted(Me, New GetNumberGroupDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertNumberInNumberGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNumberInNumberGroup(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID As Long, ByVal PersonNumber() As String, ByVal PersonName() As String) As Long()
            ' PersonNumber and PersonName go out as two parallel sequences, and NumberGroupID as
            ' one scalar Long. The client does not check that the two arrays have equal length or
            ' are non-empty before sending.
            Dim results() As Object = Me.Invoke("InsertNumberInNumberGroup", New Object() {WSID, UserName, Password, Domain, NumberGroupID, PersonNumber, PersonName})
            ' The returned Long array is cast without checking that its length matches
            ' PersonNumber.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertNumberInNumberGroupAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID As Long, ByVal PersonNumber() As String, ByVal PersonName() As String)
            Me.InsertNumberInNumberGroupAsync(WSID, UserName, Password, Domain, NumberGroupID, PersonNumber, PersonName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertNumberInNumberGroupAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberGroupID As Long, ByVal PersonNumber() As String, ByVal PersonName() As String, ByVal userState As Object)
            ' Lazy creation of the insert callback.
            If (Me.InsertNumberInNumberGroupOperationCompleted Is Nothing) Then
                Me.InsertNumberInNumberGroupOperationCompleted = AddressOf Me.OnInsertNumberInNumberGroupOperationCompleted
            End If
            ' Seven values: the four account values, the group identifier, then the two arrays in
            ' number-then-name order, which must stay in that order.
            Me.InvokeAsync("InsertNumberInNumberGroup", New Object() {WSID, UserName, Password, Domain, NumberGroupID, PersonNumber, PersonName}, Me.InsertNumberInNumberGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertNumberInNumberGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNumberInNumberGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertNumberInNumberGroupCompleted(Me, New InsertNumberInNumberGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxMessage(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer) As InboxItem()
            ' NumberOfMessage is sent as given. The client neither caps it nor rejects zero or
            ' negative values, and the length of the returned InboxItem array is decided by the
            ' service.
            Dim results() As Object = Me.Invoke("GetInboxMessage", New Object() {WSID, UserName, Password, Domain, NumberOfMessage})
            Return CType(results(0),InboxItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer)
            Me.GetInboxMessageAsync(WSID, UserName, Password, Domain, NumberOfMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal userState As Object)
            ' Lazy creation of the inbox-read callback.
            If (Me.GetInboxMessageOperationCompleted Is Nothing) Then
                Me.GetInboxMessageOperationCompleted = AddressOf Me.OnGetInboxMessageOperationCompleted
            End If
            ' Each asynchronous inbox read is an independent request; two calls pending at once
            ' may complete in either order, so UserState is the way to tell them apart.
            Me.InvokeAsync("GetInboxMessage", New Object() {WSID, UserName, Password, Domain, NumberOfMessage}, Me.GetInboxMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxMessageCompleted(Me, New GetInboxMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxMessageWithNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxMessageWithNumber(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal SpecialNumber As String) As InboxItem()
            ' Same as GetInboxMessage with SpecialNumber appended as the sixth value. That number
            ' is sent as a string, so leading zeros or a leading plus sign are kept exactly as
            ' written.
            Dim results() As Object = Me.Invoke("GetInboxMessageWithNumber", New Object() {WSID, UserName, Password, Domain, NumberOfMessage, SpecialNumber})
            Return CType(results(0),InboxItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageWithNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal SpecialNumber As String)
            Me.GetInboxMessageWithNumberAsync(WSID, UserName, Password, Domain, NumberOfMessage, SpecialNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageWithNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal SpecialNumber As String, ByVal userState As Object)
            ' Lazy creation of the filtered inbox-read callback, separate from the unfiltered one.
            If (Me.GetInboxMessageWithNumberOperationCompleted Is Nothing) Then
                Me.GetInboxMessageWithNumberOperationCompleted = AddressOf Me.OnGetInboxMessageWithNumberOperationCompleted
            End If
            ' Six values with SpecialNumber last, matching the synchronous method's order.
            Me.InvokeAsync("GetInboxMessageWithNumber", New Object() {WSID, UserName, Password, Domain, NumberOfMessage, SpecialNumber}, Me.GetInboxMessageWithNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxMessageWithNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxMessageWithNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxMessageWithNumberCompleted(Me, New GetInboxMessageWithNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String) As Long
            ' Returns one Long read from the reply. As with other scalar results, an absent reply
            ' part would come back as 0 through CType.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {WSID, UserName, Password, Domain})
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String)
            Me.GetCreditAsync(WSID, UserName, Password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal userState As Object)
            ' Lazy creation of the credit-query callback.
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' Sends the same four account values as the synchronous call; the result reaches
            ' GetCreditCompletedEventArgs rather than a return value.
            Me.InvokeAsync("GetCredit", New Object() {WSID, UserName, Password, Domain}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserInfo(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String) As ProfileInfo
            ' The XML serializer maps the reply element onto a new ProfileInfo object for each
            ' call. Changing that object locally sends nothing back to the service.
            Dim results() As Object = Me.Invoke("GetUserInfo", New Object() {WSID, UserName, Password, Domain})
            Return CType(results(0),ProfileInfo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserInfoAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String)
            Me.GetUserInfoAsync(WSID, UserName, Password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserInfoAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal userState As Object)
            ' Lazy creation of the profile-query callback.
            If (Me.GetUserInfoOperationCompleted Is Nothing) Then
                Me.GetUserInfoOperationCompleted = AddressOf Me.OnGetUserInfoOperationCompleted
            End If
            ' Four account values only, like GetCredit and GetNumberGroupData.
            Me.InvokeAsync("GetUserInfo", New Object() {WSID, UserName, Password, Domain}, Me.GetUserInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserInfoCompleted(Me, New GetUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxMessageWithInboxID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxMessageWithInboxID(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal InboxID As Integer, ByVal IsReaded As Boolean) As ResultInbox
            ' Returns a ResultInbox object rather than a bare array. InboxID (Integer) and
            ' IsReaded (Boolean) follow NumberOfMessage in that order, and IsReaded is written as
            ' an XML boolean.
            Dim results() As Object = Me.Invoke("GetInboxMessageWithInboxID", New Object() {WSID, UserName, Password, Domain, NumberOfMessage, InboxID, IsReaded})
            Return CType(results(0),ResultInbox)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageWithInboxIDAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal InboxID As Integer, ByVal IsReaded As Boolean)
            Me.GetInboxMessageWithInboxIDAsync(WSID, UserName, Password, Domain, NumberOfMessage, InboxID, IsReaded, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxMessageWithInboxIDAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal NumberOfMessage As Integer, ByVal InboxID As Integer, ByVal IsReaded As Boolean, ByVal userState As Object)
            ' Lazy creation of the inbox-by-ID callback.
            If (Me.GetInboxMessageWithInboxIDOperationCompleted Is Nothing) Then
                Me.GetInboxMessageWithInboxIDOperationCompleted = AddressOf Me.OnGetInboxMessageWithInboxIDOperationCompleted
            End If
            ' Seven values in the synchronous method's order; none of the three query values is
            ' checked for range on this side.
            Me.InvokeAsync("GetInboxMessageWithInboxID", New Object() {WSID, UserName, Password, Domain, NumberOfMessage, InboxID, IsReaded}, Me.GetInboxMessageWithInboxIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxMessageWithInboxIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxMessageWithInboxIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxMessageWithInboxIDCompleted(Me, New GetInboxMessageWithInboxIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/registerNaturalPersonNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registerNaturalPersonNumber(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String) As WhoisResult
            ' Twenty-five values in a fixed order. gender and identificationType are Integers
            ' whose codes are not defined in this class. birthDate is a plain String, so its
            ' format is whatever caller and service agree on. Empty or Nothing strings are sent
            ' without any check here.
            Dim results() As Object = Me.Invoke("registerNaturalPersonNumber", New Object() {WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description})
            ' The reply is mapped onto a WhoisResult, the same type returned by
            ' registerLegalPersonNumber and getNumberInfo, so code reading it can be shared among
            ' the three.
            Return CType(results(0),WhoisResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registerNaturalPersonNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String)
            Me.registerNaturalPersonNumberAsync(WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registerNaturalPersonNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String, ByVal userState As Object)
            ' Lazy creation of the natural-person registration callback.
            If (Me.registerNaturalPersonNumberOperationCompleted Is Nothing) Then
                Me.registerNaturalPersonNumberOperationCompleted = AddressOf Me.OnregisterNaturalPersonNumberOperationCompleted
            End If
            ' The long argument array must keep the same twenty-five-value order as the
            ' synchronous method; a shift of one position would put every later field into the
            ' wrong element.
            Me.InvokeAsync("registerNaturalPersonNumber", New Object() {WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description}, Me.registerNaturalPersonNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnregisterNaturalPersonNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.registerNaturalPersonNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent registerNaturalPersonNumberCompleted(Me, New registerNaturalPersonNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/registerLegalPersonNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registerLegalPersonNumber(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String, ByVal companyName As String, ByVal companyRegistrationNumber As String, ByVal companyIdentificationType As Integer, ByVal companyIdentificationNo As String, ByVal companyCode As String, ByVal activityType As String, ByVal companyType As String, ByVal registerDate As String) As WhoisResult
            ' The first twenty-five values match registerNaturalPersonNumber position for
            ' position, followed by eight company values, thirty-three in all.
            ' companyIdentificationType is the only Integer among the company values, and
            ' registerDate is a plain String like birthDate.
            Dim results() As Object = Me.Invoke("registerLegalPersonNumber", New Object() {WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description, companyName, companyRegistrationNumber, companyIdentificationType, companyIdentificationNo, companyCode, activityType, companyType, registerDate})
            ' Returns a WhoisResult cast from the first reply part, as in the other two
            ' number-registration operations.
            Return CType(results(0),WhoisResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registerLegalPersonNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String, ByVal companyName As String, ByVal companyRegistrationNumber As String, ByVal companyIdentificationType As Integer, ByVal companyIdentificationNo As String, ByVal companyCode As String, ByVal activityType As String, ByVal companyType As String, ByVal registerDate As String)
            Me.registerLegalPersonNumberAsync(WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description, companyName, companyRegistrationNumber, companyIdentificationType, companyIdentificationNo, companyCode, activityType, companyType, registerDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registerLegalPersonNumberAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal firstName As String, ByVal lastName As String, ByVal gender As Integer, ByVal identificationType As Integer, ByVal identificationNo As String, ByVal birthPlace As String, ByVal birthDate As String, ByVal fatherName As String, ByVal certificateNo As String, ByVal mobile As String, ByVal tel As String, ByVal email As String, ByVal postalCode As String, ByVal province As String, ByVal city As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String, ByVal address_number As String, ByVal description As String, ByVal companyName As String, ByVal companyRegistrationNumber As String, ByVal companyIdentificationType As Integer, ByVal companyIdentificationNo As String, ByVal companyCode As String, ByVal activityType As String, ByVal companyType As String, ByVal registerDate As String, ByVal userState As Object)
            ' Lazy creation of the legal-person registration callback, separate from the
            ' natural-person one.
            If (Me.registerLegalPersonNumberOperationCompleted Is Nothing) Then
                Me.registerLegalPersonNumberOperationCompleted = AddressOf Me.OnregisterLegalPersonNumberOperationCompleted
            End If
            ' Thirty-three values in the synchronous method's order; the eight company values stay
            ' after description.
            Me.InvokeAsync("registerLegalPersonNumber", New Object() {WSID, UserName, Password, Domain, number, firstName, lastName, gender, identificationType, identificationNo, birthPlace, birthDate, fatherName, certificateNo, mobile, tel, email, postalCode, province, city, address1, address2, address3, address_number, description, companyName, companyRegistrationNumber, companyIdentificationType, companyIdentificationNo, companyCode, activityType, companyType, registerDate}, Me.registerLegalPersonNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnregisterLegalPersonNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.registerLegalPersonNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent registerLegalPersonNumberCompleted(Me, New registerLegalPersonNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getNumberInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNumberInfo(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String) As WhoisResult
            ' Sends the account values plus one number string and returns the WhoisResult the
            ' service sends back.
            Dim results() As Object = Me.Invoke("getNumberInfo", New Object() {WSID, UserName, Password, Domain, number})
            Return CType(results(0),WhoisResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getNumberInfoAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String)
            Me.getNumberInfoAsync(WSID, UserName, Password, Domain, number, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getNumberInfoAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal userState As Object)
            ' Lazy creation of the number-info callback.
            If (Me.getNumberInfoOperationCompleted Is Nothing) Then
                Me.getNumberInfoOperationCompleted = AddressOf Me.OngetNumberInfoOperationCompleted
            End If
            ' Five values; number is a string, so its exact characters are what the service
            ' receives.
            Me.InvokeAsync("getNumberInfo", New Object() {WSID, UserName, Password, Domain, number}, Me.getNumberInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetNumberInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.getNumberInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getNumberInfoCompleted(Me, New getNumberInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/otp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function otp(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal mobile As String, ByVal code As String) As Integer
            ' number, mobile and code all travel as strings, so leading zeros in any of them
            ' survive the trip. The reply is the only Integer return in this class and is passed
            ' on without interpretation.
            Dim results() As Object = Me.Invoke("otp", New Object() {WSID, UserName, Password, Domain, number, mobile, code})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub otpAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal mobile As String, ByVal code As String)
            Me.otpAsync(WSID, UserName, Password, Domain, number, mobile, code, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub otpAsync(ByVal WSID As Integer, ByVal UserName As String, ByVal Password As String, ByVal Domain As String, ByVal number As String, ByVal mobile As String, ByVal code As String, ByVal userState As Object)
            ' Lazy creation of the otp callback, the last of the per-operation delegate fields.
            If (Me.otpOperationCompleted Is Nothing) Then
                Me.otpOperationCompleted = AddressOf Me.OnotpOperationCompleted
            End If
            ' Seven values in the synchronous method's order; code follows mobile, so swapping
            ' those two parameters at a call site would not be caught by the compiler, since both
            ' are strings.
            Me.InvokeAsync("otp", New Object() {WSID, UserName, Password, Domain, number, mobile, code}, Me.otpOperationCompleted, userState)
        End Sub
        
        Private Sub OnotpOperationCompleted(ByVal arg As Object)
            If (Not (Me.otpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' otpCompletedEventArgs wraps the Results array; the Integer inside reaches
                ' handlers only through that args type.
                RaiseEvent otpCompleted(Me, New otpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates to the base class, which finds the pending call by the userState object
            ' given to the ...Async overload. Giving each call its own state object keeps the
            ' target of a cancellation unambiguous.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Provides the local-endpoint test used by the constructor and the Url setter. It returns
        ''' True only for a host equal to localHost in any letter case, together with a port of 1024
        ''' or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing counts as not local. This lets the constructor's first Url assignment pass
            ' through without touching the credential setting.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any value that is not an absolute URI makes the Uri constructor throw. Because
            ' AndAlso in the Url setter stops early, a new address is parsed here only when the
            ' old one was local and the credentials were set automatically.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other address, remote hosts and localhost on ports below 1024 alike, is
            ' treated as not local.
            Return false
        End Function
    End Class
    
End Namespace
