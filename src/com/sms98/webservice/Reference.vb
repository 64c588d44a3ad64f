' Calls a remote SOAP service over HTTP and exposes each of its operations three ways: as a
' blocking call that returns a String, as a pair of Async overloads, and as a Completed event.
' Blocking calls go through the base class Invoke and take element 0 of the returned results.
' Async calls create a cached SendOrPostCallback on first use and pass it to InvokeAsync, which
' later calls a private handler. That handler copies the InvokeCompletedEventArgs into
' operation-specific event args and raises the matching event. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials turned on for a
' localhost endpoint are turned off again when the endpoint moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.sms98.webservice
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding whose operations this class maps, and
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has its own callback field like this one; it stays Nothing until the
        ''' first Async call for that operation, and every later call reuses the same delegate.
        ''' </summary>
        Private getgroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getmobilebulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getgroupstrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getgroupmobilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getgroupmobilesstrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getgroupcountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemainSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send1smsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Send1BulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getcitymobilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor's endpoint is not local; while it is False, the Url setter may turn default
        ''' credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings, so changing that setting changes the
        ''' target server without touching this code.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs the shadowed Url setter; with the base Url not yet local, that
            ' setter leaves credentials alone.
            Me.Url = My.MySettings.Default.SMS_SERVICE_com_sms98_webservice_Service
            ' A localhost endpoint on port 1024 or above gets the process's default credentials
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This reset must come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter has just set the flag to True; the credentials were
                ' chosen automatically, not by the caller.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any non-local start counts as explicit, so later Url changes never alter
                ' credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that credentials granted automatically for a local endpoint are
        ''' not carried over to a different server.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check reads MyBase.Url before it is replaced, so it compares the old
                ' endpoint with the new value; for example, moving from localhost:8080 to a remote
                ' host, with no explicit credential choice, clears default credentials.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit flag stays False;
                    ' going through Me would mark the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment by a caller, True or False, stops the Url setter from overriding
                ' it afterward.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only from its private completion handler, and only when
        ''' at least one handler is attached.
        ''' </summary>
        Public Event getgroupCompleted As getgroupCompletedEventHandler
        
        Public Event getmobilebulkCompleted As getmobilebulkCompletedEventHandler
        
        Public Event getgroupstrCompleted As getgroupstrCompletedEventHandler
        
        Public Event getgroupmobilesCompleted As getgroupmobilesCompletedEventHandler
        
        Public Event getgroupmobilesstrCompleted As getgroupmobilesstrCompletedEventHandler
        
        Public Event getgroupcountCompleted As getgroupcountCompletedEventHandler
        
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        Public Event RemainSmsCompleted As RemainSmsCompletedEventHandler
        
        Public Event Send1smsCompleted As Send1smsCompletedEventHandler
        
        Public Event Send1BulkCompleted As Send1BulkCompletedEventHandler
        
        Public Event getcitymobilesCompleted As getcitymobilesCompletedEventHandler
        
        ''' <summary>
        ''' The attribute maps this method to the remote operation as a document/literal wrapped
        ''' call, so the request element and its child parameter names must match the service's
        ''' contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getgroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getgroup(ByVal appcode As String) As String
            ' Invoke finds the operation's metadata by this method name and serializes the array
            ' by position, so the array order must follow the parameter list; a server fault is
            ' raised to the caller as an exception.
            Dim results() As Object = Me.Invoke("getgroup", New Object() {appcode})
            ' The single return value is element 0; with Option Strict Off, CType turns a missing
            ' value into Nothing instead of failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so only one such call should be outstanding if the caller
        ''' needs to tell completions apart or cancel one.
        ''' </summary>
        Public Overloads Sub getgroupAsync(ByVal appcode As String)
            Me.getgroupAsync(appcode, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the Completed event and is also the key that CancelAsync
        ''' uses to find this call.
        ''' </summary>
        Public Overloads Sub getgroupAsync(ByVal appcode As String, ByVal userState As Object)
            ' Lazy creation means that an instance never used asynchronously never allocates the
            ' delegate.
            If (Me.getgroupOperationCompleted Is Nothing) Then
                Me.getgroupOperationCompleted = AddressOf Me.OngetgroupOperationCompleted
            End If
            ' Returns at once; the result arrives later through the callback, which is posted
            ' through the synchronization context captured for the operation, so UI callers
            ' receive it on their own thread.
            Me.InvokeAsync("getgroup", New Object() {appcode}, Me.getgroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Every private handler in this class follows this pattern: arg is the
        ''' InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OngetgroupOperationCompleted(ByVal arg As Object)
            ' Checks VB's implicit backing field of the event, so no event args object is built
            ' when nobody listens.
            If (Not (Me.getgroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged; if the
                ' call failed or was cancelled, the handler sees it through Error or Cancelled
                ' rather than as a thrown exception.
                RaiseEvent getgroupCompleted(Me, New getgroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike getgroup, this operation takes four strings, all of them sent as text, including
        ''' mode, which getcitymobiles sends as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getmobilebulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getmobilebulk(ByVal appcode As String, ByVal postcode As String, ByVal citycode As String, ByVal mode As String) As String
            ' The order appcode, postcode, citycode, mode must match both the signature and the
            ' service's parameter order; swapping two strings still compiles but sends wrong data.
            Dim results() As Object = Me.Invoke("getmobilebulk", New Object() {appcode, postcode, citycode, mode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getmobilebulkAsync(ByVal appcode As String, ByVal postcode As String, ByVal citycode As String, ByVal mode As String)
            Me.getmobilebulkAsync(appcode, postcode, citycode, mode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares this operation's cached callback with every other caller on this instance;
        ''' results are told apart only by userState.
        ''' </summary>
        Public Overloads Sub getmobilebulkAsync(ByVal appcode As String, ByVal postcode As String, ByVal citycode As String, ByVal mode As String, ByVal userState As Object)
            If (Me.getmobilebulkOperationCompleted Is Nothing) Then
                Me.getmobilebulkOperationCompleted = AddressOf Me.OngetmobilebulkOperationCompleted
            End If
            Me.InvokeAsync("getmobilebulk", New Object() {appcode, postcode, citycode, mode}, Me.getmobilebulkOperationCompleted, userState)
        End Sub
        
        Private Sub OngetmobilebulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.getmobilebulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getmobilebulkCompleted(Me, New getmobilebulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same single appcode argument as getgroup, but it is a separate remote
        ''' operation with its own action and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getgroupstr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getgroupstr(ByVal appcode As String) As String
            Dim results() As Object = Me.Invoke("getgroupstr", New Object() {appcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getgroupstrAsync(ByVal appcode As String)
            Me.getgroupstrAsync(appcode, Nothing)
        End Sub
        
        Public Overloads Sub getgroupstrAsync(ByVal appcode As String, ByVal userState As Object)
            If (Me.getgroupstrOperationCompleted Is Nothing) Then
                Me.getgroupstrOperationCompleted = AddressOf Me.OngetgroupstrOperationCompleted
            End If
            Me.InvokeAsync("getgroupstr", New Object() {appcode}, Me.getgroupstrOperationCompleted, userState)
        End Sub
        
        Private Sub OngetgroupstrOperationCompleted(ByVal arg As Object)
            If (Not (Me.getgroupstrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getgroupstrCompleted(Me, New getgroupstrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here groupid comes before appcode, the reverse of how the single-argument operations
        ''' list appcode alone; callers must keep that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getgroupmobiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getgroupmobiles(ByVal groupid As String, ByVal appcode As String) As String
            ' Both values are sent as strings even though groupid looks numeric, so any formatting
            ' is left to the caller.
            Dim results() As Object = Me.Invoke("getgroupmobiles", New Object() {groupid, appcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getgroupmobilesAsync(ByVal groupid As String, ByVal appcode As String)
            Me.getgroupmobilesAsync(groupid, appcode, Nothing)
        End Sub
        
        Public Overloads Sub getgroupmobilesAsync(ByVal groupid As String, ByVal appcode As String, ByVal userState As Object)
            If (Me.getgroupmobilesOperationCompleted Is Nothing) Then
                Me.getgroupmobilesOperationCompleted = AddressOf Me.OngetgroupmobilesOperationCompleted
            End If
            Me.InvokeAsync("getgroupmobiles", New Object() {groupid, appcode}, Me.getgroupmobilesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetgroupmobilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getgroupmobilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getgroupmobilesCompleted(Me, New getgroupmobilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same arguments in the same order as getgroupmobiles but calls a different
        ''' remote action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getgroupmobilesstr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getgroupmobilesstr(ByVal groupid As String, ByVal appcode As String) As String
            Dim results() As Object = Me.Invoke("getgroupmobilesstr", New Object() {groupid, appcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getgroupmobilesstrAsync(ByVal groupid As String, ByVal appcode As String)
            Me.getgroupmobilesstrAsync(groupid, appcode, Nothing)
        End Sub
        
        Public Overloads Sub getgroupmobilesstrAsync(ByVal groupid As String, ByVal appcode As String, ByVal userState As Object)
            If (Me.getgroupmobilesstrOperationCompleted Is Nothing) Then
                Me.getgroupmobilesstrOperationCompleted = AddressOf Me.OngetgroupmobilesstrOperationCompleted
            End If
            Me.InvokeAsync("getgroupmobilesstr", New Object() {groupid, appcode}, Me.getgroupmobilesstrOperationCompleted, userState)
        End Sub
        
        Private Sub OngetgroupmobilesstrOperationCompleted(ByVal arg As Object)
            If (Not (Me.getgroupmobilesstrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getgroupmobilesstrCompleted(Me, New getgroupmobilesstrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The count comes back as a String, not a number; callers must parse it themselves and
        ''' decide what to do when it is not numeric.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getgroupcount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getgroupcount(ByVal groupid As String, ByVal appcode As String) As String
            Dim results() As Object = Me.Invoke("getgroupcount", New Object() {groupid, appcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getgroupcountAsync(ByVal groupid As String, ByVal appcode As String)
            Me.getgroupcountAsync(groupid, appcode, Nothing)
        End Sub
        
        Public Overloads Sub getgroupcountAsync(ByVal groupid As String, ByVal appcode As String, ByVal userState As Object)
            If (Me.getgroupcountOperationCompleted Is Nothing) Then
                Me.getgroupcountOperationCompleted = AddressOf Me.OngetgroupcountOperationCompleted
            End If
            Me.InvokeAsync("getgroupcount", New Object() {groupid, appcode}, Me.getgroupcountOperationCompleted, userState)
        End Sub
        
        Private Sub OngetgroupcountOperationCompleted(ByVal arg As Object)
            If (Not (Me.getgroupcountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getgroupcountCompleted(Me, New getgroupcountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The username and password are sent as ordinary wrapped parameters in the message body,
        ''' in the order shown, next to the message text, the destination number and pnlno.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal text As String, ByVal mobileno As String, ByVal pnlno As String) As String
            ' A five-element array here; if a parameter is added to the signature and not to this
            ' array, or the reverse, the request will not match the operation.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {username, password, text, mobileno, pnlno})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal text As String, ByVal mobileno As String, ByVal pnlno As String)
            Me.SendSMSAsync(username, password, text, mobileno, pnlno, Nothing)
        End Sub
        
        ''' <summary>
        ''' The password is kept in the request array until the asynchronous call finishes.
        ''' </summary>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal text As String, ByVal mobileno As String, ByVal pnlno As String, ByVal userState As Object)
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            Me.InvokeAsync("SendSMS", New Object() {username, password, text, mobileno, pnlno}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the account credentials, and the reply is a String that the caller
        ''' interprets.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemainSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemainSms(ByVal username As String, ByVal password As String) As String
            Dim results() As Object = Me.Invoke("RemainSms", New Object() {username, password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RemainSmsAsync(ByVal username As String, ByVal password As String)
            Me.RemainSmsAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub RemainSmsAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.RemainSmsOperationCompleted Is Nothing) Then
                Me.RemainSmsOperationCompleted = AddressOf Me.OnRemainSmsOperationCompleted
            End If
            Me.InvokeAsync("RemainSms", New Object() {username, password}, Me.RemainSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemainSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemainSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemainSmsCompleted(Me, New RemainSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike SendSMS, this operation takes no password and no pnlno: only username, text and
        ''' mobileno.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send1sms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send1sms(ByVal username As String, ByVal text As String, ByVal mobileno As String) As String
            Dim results() As Object = Me.Invoke("Send1sms", New Object() {username, text, mobileno})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send1smsAsync(ByVal username As String, ByVal text As String, ByVal mobileno As String)
            Me.Send1smsAsync(username, text, mobileno, Nothing)
        End Sub
        
        Public Overloads Sub Send1smsAsync(ByVal username As String, ByVal text As String, ByVal mobileno As String, ByVal userState As Object)
            If (Me.Send1smsOperationCompleted Is Nothing) Then
                Me.Send1smsOperationCompleted = AddressOf Me.OnSend1smsOperationCompleted
            End If
            Me.InvokeAsync("Send1sms", New Object() {username, text, mobileno}, Me.Send1smsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSend1smsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Send1smsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send1smsCompleted(Me, New Send1smsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three-string signature as Send1sms but a different remote action; calling
        ''' the wrong one still compiles and serializes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send1Bulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send1Bulk(ByVal username As String, ByVal text As String, ByVal mobileno As String) As String
            Dim results() As Object = Me.Invoke("Send1Bulk", New Object() {username, text, mobileno})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Send1BulkAsync(ByVal username As String, ByVal text As String, ByVal mobileno As String)
            Me.Send1BulkAsync(username, text, mobileno, Nothing)
        End Sub
        
        Public Overloads Sub Send1BulkAsync(ByVal username As String, ByVal text As String, ByVal mobileno As String, ByVal userState As Object)
            If (Me.Send1BulkOperationCompleted Is Nothing) Then
                Me.Send1BulkOperationCompleted = AddressOf Me.OnSend1BulkOperationCompleted
            End If
            Me.InvokeAsync("Send1Bulk", New Object() {username, text, mobileno}, Me.Send1BulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnSend1BulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.Send1BulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Send1BulkCompleted(Me, New Send1BulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' mode is an Integer here, so it is boxed into the request array and serialized as a
        ''' number, unlike the string mode in getmobilebulk.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getcitymobiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getcitymobiles(ByVal cityid As String, ByVal mode As Integer) As String
            Dim results() As Object = Me.Invoke("getcitymobiles", New Object() {cityid, mode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getcitymobilesAsync(ByVal cityid As String, ByVal mode As Integer)
            Me.getcitymobilesAsync(cityid, mode, Nothing)
        End Sub
        
        Public Overloads Sub getcitymobilesAsync(ByVal cityid As String, ByVal mode As Integer, ByVal userState As Object)
            If (Me.getcitymobilesOperationCompleted Is Nothing) Then
                Me.getcitymobilesOperationCompleted = AddressOf Me.OngetcitymobilesOperationCompleted
            End If
            ' The Integer mode is boxed when the array is built, so changing it after this call
            ' has no effect on the request.
            Me.InvokeAsync("getcitymobiles", New Object() {cityid, mode}, Me.getcitymobilesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetcitymobilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getcitymobilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getcitymobilesCompleted(Me, New getcitymobilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call started with this same userState; its Completed event
        ''' still fires, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts as local only a localhost host on a port of 1024 or above; for example, port 8080
        ''' on localhost gives True, while port 80 on localhost or any other host gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is System.String.Empty)) Then
                Return false
            End If
            ' Constructing a Uri throws UriFormatException for a relative or malformed address, so
            ' a bad endpoint fails here, in the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host name comparison ignores case, so LOCALHOST and localhost both match; a
            ' numeric loopback address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
