' Client proxy for a remote SOAP web service over HTTP. It covers SMS sending, credit and inbox
' queries, email sending and an error table, and each operation is offered as a blocking call and
' as an event-based asynchronous call. A blocking method packs its arguments into an object array
' in parameter order and passes it to the base Invoke under the operation name. It then casts the
' returned array: element 0 is the return value and later elements are ByRef outputs. An
' asynchronous method passes the same array to InvokeAsync with a cached callback, which wraps the
' outcome in that operation's event-args class and raises its Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace com.negins.webservice
    
    ''' <summary>
    ''' The binding name applies to every operation below. Serialization, HTTP transport and
    ''' asynchronous bookkeeping come from the base SoapHttpClientProtocol. This class keeps only
    ''' the endpoint and credential state plus one completion callback per operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="www.Negins.com")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for GetSystemCreditAsync, created on the first asynchronous call and
        ''' reused afterwards; each OperationCompleted field below plays the same role for its own
        ''' operation.
        ''' </summary>
        Private GetSystemCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SingleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SingleSMSBrandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MultiSMS3000OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetErrorTableOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local endpoint. It is False only after the constructor itself
        ''' enabled default credentials for a local endpoint. The Url setter reads it to decide
        ''' whether it may switch those credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter below, not straight to MyBase.Url, so the
            ' credential check in that setter also runs here.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_com_negins_webservice_Service
            ' Local means what IsLocalFileSystemWebService decides: host localhost on a port of
            ' 1024 or more.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credentials count as explicitly chosen, so later
                ' Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides, so code holding this object through a base-class
        ''' reference reaches the base Url directly and skips the credential check in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the current endpoint
                ' is local, the constructor enabled the credentials automatically, and the new
                ' endpoint is not local. Example: after the constructor loaded localhost on port
                ' 8080, assigning a remote host clears them, while assigning localhost on port
                ' 9090 keeps them. Because of AndAlso, the new value is parsed only when the first
                ' two conditions hold; then a value that is not an absolute URI throws before the
                ' base Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url, so it must run before this assignment replaces
                ' the old endpoint.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property marks the choice as explicit, even when the value is unchanged,
        ''' after which the Url setter never alters it. Like Url, it is shadowed, so a base-class
        ''' reference bypasses the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written first, and the flag second, so the value and the flag
                ' always change together when set through this class.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the outcome through GetSystemCreditCompletedEventArgs. Each Completed
        ''' event below pairs with its own args class in the same way. With no handler attached, the
        ''' outcome of the asynchronous call is discarded.
        ''' </summary>
        Public Event GetSystemCreditCompleted As GetSystemCreditCompletedEventHandler
        
        Public Event SingleSMSCompleted As SingleSMSCompletedEventHandler
        
        Public Event SingleSMSBrandCompleted As SingleSMSBrandCompletedEventHandler
        
        Public Event MultiSMS3000Completed As MultiSMS3000CompletedEventHandler
        
        Public Event GetInboxCompleted As GetInboxCompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        Public Event GetErrorTableCompleted As GetErrorTableCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/GetSystemCredit", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemCredit(ByVal Code As Integer, ByVal Username As String, ByVal Password As String) As Long
            ' Invoke blocks until the response arrives and reports SOAP faults and transport
            ' failures as exceptions. The array positions must match the method's parameter order.
            Dim results() As Object = Me.Invoke("GetSystemCredit", New Object() {Code, Username, Password})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state. A caller who needs to tell concurrent calls apart in the
        ''' Completed handler, or to cancel one through CancelAsync, needs the overload that takes
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetSystemCreditAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String)
            Me.GetSystemCreditAsync(Code, Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub GetSystemCreditAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is created lazily and reused for every later call. It points at this
            ' instance's handler, so completions raise events on the same proxy that started them.
            If (Me.GetSystemCreditOperationCompleted Is Nothing) Then
                Me.GetSystemCreditOperationCompleted = AddressOf Me.OnGetSystemCreditOperationCompleted
            End If
            ' Returns at once. The base class sends the request and later calls the cached
            ' callback with an InvokeCompletedEventArgs holding the results, the error, the
            ' cancellation flag and the userState given here.
            Me.InvokeAsync("GetSystemCredit", New Object() {Code, Username, Password}, Me.GetSystemCreditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetSystemCredit call finishes. GetSystemCreditCompletedEvent
        ''' is the backing field Visual Basic creates for the event. The check skips building event
        ''' args when nothing is subscribed, and the outcome, including any error, is then dropped.
        ''' </summary>
        Private Sub OnGetSystemCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSystemCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSystemCreditCompleted(Me, New GetSystemCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wire rules as GetSystemCredit, with seven arguments. FlashSMS is sent as
        ''' an Integer here, while SingleSMSBrand and MultiSMS3000 declare it as Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/SingleSMS", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SingleSMS(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Integer) As Long
            Dim results() As Object = Me.Invoke("SingleSMS", New Object() {Code, Username, Password, Mobile, Message, Encoding, FlashSMS})
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SingleSMSAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Integer)
            Me.SingleSMSAsync(Code, Username, Password, Mobile, Message, Encoding, FlashSMS, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazily cached callback and the InvokeAsync call follow the same steps as
        ''' GetSystemCreditAsync, with the seven arguments in signature order.
        ''' </summary>
        Public Overloads Sub SingleSMSAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Integer, ByVal userState As Object)
            If (Me.SingleSMSOperationCompleted Is Nothing) Then
                Me.SingleSMSOperationCompleted = AddressOf Me.OnSingleSMSOperationCompleted
            End If
            Me.InvokeAsync("SingleSMS", New Object() {Code, Username, Password, Mobile, Message, Encoding, FlashSMS}, Me.SingleSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSingleSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SingleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SingleSMSCompleted(Me, New SingleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same argument list as SingleSMS except that FlashSMS is Boolean, and uses its
        ''' own SOAP action, so the service treats it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/SingleSMSBrand", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SingleSMSBrand(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean) As Long
            Dim results() As Object = Me.Invoke("SingleSMSBrand", New Object() {Code, Username, Password, Mobile, Message, Encoding, FlashSMS})
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SingleSMSBrandAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean)
            Me.SingleSMSBrandAsync(Code, Username, Password, Mobile, Message, Encoding, FlashSMS, Nothing)
        End Sub
        
        Public Overloads Sub SingleSMSBrandAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobile As String, ByVal Message As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean, ByVal userState As Object)
            If (Me.SingleSMSBrandOperationCompleted Is Nothing) Then
                Me.SingleSMSBrandOperationCompleted = AddressOf Me.OnSingleSMSBrandOperationCompleted
            End If
            Me.InvokeAsync("SingleSMSBrand", New Object() {Code, Username, Password, Mobile, Message, Encoding, FlashSMS}, Me.SingleSMSBrandOperationCompleted, userState)
        End Sub
        
        Private Sub OnSingleSMSBrandOperationCompleted(ByVal arg As Object)
            If (Not (Me.SingleSMSBrandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SingleSMSBrandCompleted(Me, New SingleSMSBrandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mobiles and Messages travel as arrays and the reply is an array of Long taken from
        ''' results(0). The client passes both arrays as given, without comparing their lengths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/MultiSMS3000", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiSMS3000(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean) As Long()
            Dim results() As Object = Me.Invoke("MultiSMS3000", New Object() {Code, Username, Password, Mobiles, Messages, Encoding, FlashSMS})
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub MultiSMS3000Async(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean)
            Me.MultiSMS3000Async(Code, Username, Password, Mobiles, Messages, Encoding, FlashSMS, Nothing)
        End Sub
        
        Public Overloads Sub MultiSMS3000Async(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal Encoding As Integer, ByVal FlashSMS As Boolean, ByVal userState As Object)
            If (Me.MultiSMS3000OperationCompleted Is Nothing) Then
                Me.MultiSMS3000OperationCompleted = AddressOf Me.OnMultiSMS3000OperationCompleted
            End If
            Me.InvokeAsync("MultiSMS3000", New Object() {Code, Username, Password, Mobiles, Messages, Encoding, FlashSMS}, Me.MultiSMS3000OperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiSMS3000OperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiSMS3000CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiSMS3000Completed(Me, New MultiSMS3000CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three ByRef arrays are sent with the request and then replaced from the response.
        ''' Example: a reply array of {5, a, b, c} returns 5 and sets RecordIndexes to a, Mobiles to
        ''' b and Messages to c.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/GetInbox", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInbox(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByRef RecordIndexes() As Long, ByRef Mobiles() As String, ByRef Messages() As String, ByVal RequestRecords As Integer, ByVal StartIndex As Long) As Integer
            Dim results() As Object = Me.Invoke("GetInbox", New Object() {Code, Username, Password, RecordIndexes, Mobiles, Messages, RequestRecords, StartIndex})
            ' Positions 1 to 3 follow the order of the ByRef parameters in the signature, with the
            ' return value kept at 0. Reordering those parameters would shift these indexes.
            RecordIndexes = CType(results(1),Long())
            Mobiles = CType(results(2),String())
            Messages = CType(results(3),String())
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes the arrays ByVal: they are only sent, and the returned
        ''' arrays arrive on GetInboxCompletedEventArgs instead.
        ''' </summary>
        Public Overloads Sub GetInboxAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal RecordIndexes() As Long, ByVal Mobiles() As String, ByVal Messages() As String, ByVal RequestRecords As Integer, ByVal StartIndex As Long)
            Me.GetInboxAsync(Code, Username, Password, RecordIndexes, Mobiles, Messages, RequestRecords, StartIndex, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxAsync(ByVal Code As Integer, ByVal Username As String, ByVal Password As String, ByVal RecordIndexes() As Long, ByVal Mobiles() As String, ByVal Messages() As String, ByVal RequestRecords As Integer, ByVal StartIndex As Long, ByVal userState As Object)
            If (Me.GetInboxOperationCompleted Is Nothing) Then
                Me.GetInboxOperationCompleted = AddressOf Me.OnGetInboxOperationCompleted
            End If
            Me.InvokeAsync("GetInbox", New Object() {Code, Username, Password, RecordIndexes, Mobiles, Messages, RequestRecords, StartIndex}, Me.GetInboxOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCompleted(Me, New GetInboxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes six string arguments and returns a Boolean from results(0). The parameter names,
        ''' including YoueEmailPassword as spelled, become the element names on the wire, so
        ''' renaming any of them changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/SendEmail", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal YourMainDomain As String, ByVal Subject As String, ByVal TextOrHTMLBody As String, ByVal YourEmailUserName As String, ByVal YoueEmailPassword As String, ByVal ReceiverEmailAddress As String) As Boolean
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {YourMainDomain, Subject, TextOrHTMLBody, YourEmailUserName, YoueEmailPassword, ReceiverEmailAddress})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal YourMainDomain As String, ByVal Subject As String, ByVal TextOrHTMLBody As String, ByVal YourEmailUserName As String, ByVal YoueEmailPassword As String, ByVal ReceiverEmailAddress As String)
            Me.SendEmailAsync(YourMainDomain, Subject, TextOrHTMLBody, YourEmailUserName, YoueEmailPassword, ReceiverEmailAddress, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAsync(ByVal YourMainDomain As String, ByVal Subject As String, ByVal TextOrHTMLBody As String, ByVal YourEmailUserName As String, ByVal YoueEmailPassword As String, ByVal ReceiverEmailAddress As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {YourMainDomain, Subject, TextOrHTMLBody, YourEmailUserName, YoueEmailPassword, ReceiverEmailAddress}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Table array is sent in the request and replaced with results(1). The Boolean reply
        ''' comes from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("www.Negins.com/GetErrorTable", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetErrorTable(ByRef Table() As String) As Boolean
            Dim results() As Object = Me.Invoke("GetErrorTable", New Object() {Table})
            Table = CType(results(1),String())
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The asynchronous forms take Table ByVal; the returned array comes back through
        ''' GetErrorTableCompletedEventArgs.Table.
        ''' </summary>
        Public Overloads Sub GetErrorTableAsync(ByVal Table() As String)
            Me.GetErrorTableAsync(Table, Nothing)
        End Sub
        
        Public Overloads Sub GetErrorTableAsync(ByVal Table() As String, ByVal userState As Object)
            If (Me.GetErrorTableOperationCompleted Is Nothing) Then
                Me.GetErrorTableOperationCompleted = AddressOf Me.OnGetErrorTableOperationCompleted
            End If
            Me.InvokeAsync("GetErrorTable", New Object() {Table}, Me.GetErrorTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetErrorTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetErrorTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetErrorTableCompleted(Me, New GetErrorTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with the same userState object. Calls
        ''' started through the overloads without a state pass Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as local only when its host is localhost, compared ignoring case, and
        ''' its port is 1024 or higher. Localhost on port 8080 gives True. Localhost with no port
        ''' uses the scheme default, 80 for http, and gives False. A loopback IP address gives False
        ''' because only the host name is compared. Nothing returns False before parsing; any other
        ''' value must be an absolute URI or the Uri constructor throws.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Handlers must match this signature to subscribe to GetSystemCreditCompleted. Each operation
    ''' has its own delegate, so its handler receives the matching typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSystemCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetSystemCreditCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous GetSystemCredit call. The base
    ''' AsyncCompletedEventArgs holds the error, cancellation flag and user state, while the raw
    ''' results array is kept here and read by position.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSystemCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend: only code in this assembly, here the proxy's completion handler, can build these
        ''' args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Handlers
                ' should therefore check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for SingleSMSCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SingleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SingleSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Has the same layout as GetSystemCreditCompletedEventArgs; Result reads element 0 as a Long
    ''' after the error and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SingleSMSCompletedEventArgs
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
    End Class
    
    ''' <summary>
    ''' Signature for SingleSMSBrandCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SingleSMSBrandCompletedEventHandler(ByVal sender As Object, ByVal e As SingleSMSBrandCompletedEventArgs)
    
    ''' <summary>
    ''' Has the same layout as GetSystemCreditCompletedEventArgs, for SingleSMSBrand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SingleSMSBrandCompletedEventArgs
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
    End Class
    
    ''' <summary>
    ''' Signature for MultiSMS3000Completed handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub MultiSMS3000CompletedEventHandler(ByVal sender As Object, ByVal e As MultiSMS3000CompletedEventArgs)
    
    ''' <summary>
    ''' Holds the outcome of MultiSMS3000; Result casts element 0 to an array of Long, matching the
    ''' blocking call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MultiSMS3000CompletedEventArgs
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
    End Class
    
    ''' <summary>
    ''' Signature for GetInboxCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetInboxCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCompletedEventArgs)
    
    ''' <summary>
    ''' Element layout matches the blocking GetInbox call: 0 is the Integer reply, 1 RecordIndexes,
    ''' 2 Mobiles and 3 Messages. Every property runs the error and cancellation check before
    ''' indexing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property RecordIndexes() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        Public ReadOnly Property Mobiles() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String())
            End Get
        End Property
        
        Public ReadOnly Property Messages() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for SendEmailCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    ''' <summary>
    ''' Holds the outcome of SendEmail; Result casts element 0 to Boolean after the error and
    ''' cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for GetErrorTableCompleted handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetErrorTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetErrorTableCompletedEventArgs)
    
    ''' <summary>
    ''' Element 0 is the Boolean reply and element 1 the returned Table array, as in the blocking
    ''' GetErrorTable call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetErrorTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Reading Table on a failed or cancelled call throws, just as Result does, because both
        ''' run RaiseExceptionIfNecessary first.
        ''' </summary>
        Public ReadOnly Property Table() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String())
            End Get
        End Property
    End Class
    
End Namespace
