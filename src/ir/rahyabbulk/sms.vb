Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.rahyabbulk
    
    ''' <summary>
    ''' This is the proxy for the smsSoap binding. Each operation has a blocking function, two Async
    ''' overloads, a private completion callback and a Completed event. DebuggerStepThrough makes
    ''' the debugger step over these members. DesignerCategory("code") opens the file in code view
    ''' instead of the component designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="smsSoap", [Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class sms
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion delegate per operation. Each stays Nothing until its Async
        ''' overload first runs.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is set once by the three-argument doGetInfoAsync and bound to
        ''' OndoGetInfoOperationCompleted. Every later async doGetInfo call on this instance passes
        ''' the same delegate to InvokeAsync.
        ''' </summary>
        Private doGetInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the ten-argument doSendSMSAsync fills this field. The nine-argument overload
        ''' reaches it only by forwarding to that overload.
        ''' </summary>
        Private doSendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This points at OndoSendServiceOperationCompleted once doSendServiceAsync has run. Until
        ''' then it is Nothing, and nothing reads it.
        ''' </summary>
        Private doSendServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delegate carries no per-call data. One instance serves every pending
        ''' doSendServiceArray call, and those calls are told apart only by their userState.
        ''' </summary>
        Private doSendServiceArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the same lazy pattern for doSendArraySMS, set in its userState overload before
        ''' the first InvokeAsync.
        ''' </summary>
        Private doSendArraySMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is bound to OndoSendSMSArrayCOperationCompleted. Binding it to another operation's
        ''' callback would raise the wrong Completed event.
        ''' </summary>
        Private doSendSMSArrayCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This stays Nothing for the life of the proxy if doCheckClientID is only ever called in
        ''' its blocking form.
        ''' </summary>
        Private doCheckClientIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the first of four separate delegates for the four delivery queries. Each must
        ''' target its own callback so that each reply raises the matching Completed event.
        ''' </summary>
        Private doGetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This belongs to doGetDelivery3 and is kept apart from doGetDelivery's delegate, although
        ''' the two operations share a signature.
        ''' </summary>
        Private doGetDelivery3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This belongs to doGetDeliveryOlder and is assigned only in its userState overload.
        ''' </summary>
        Private doGetDeliveryOlderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This belongs to doGetDeliveryOlder2, the last of the four delivery delegates.
        ''' </summary>
        Private doGetDeliveryOlder2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is bound to OndoReceiveSMSOperationCompleted, which raises doReceiveSMSCompleted
        ''' with the string reply.
        ''' </summary>
        Private doReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is bound to OndoReceiveSMSArrayOperationCompleted, whose reply is a MessageReceive
        ''' array rather than a string.
        ''' </summary>
        Private doReceiveSMSArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is set on the first doReceiveSMSByFlagAsync call and reused by every later one.
        ''' </summary>
        Private doReceiveSMSByFlagOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This belongs to getInfoXML and is kept separate from doGetInfo's delegate, although both
        ''' take the same two credentials.
        ''' </summary>
        Private getInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is False only while the constructor has switched default credentials on for a
        ''' localhost URL and nobody has assigned them since.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the starting credential mode from the settings endpoint. The shadowed Url and
        ''' UseDefaultCredentials properties below rely on the flag this leaves behind.
        ''' </summary>
        Public Sub New()
            ' useDefaultCredentialsSetExplicitly still has its Boolean default of False here. So
            ' when the settings URL is assigned through the shadowed setter, the reset test
            ' depends only on the old and new URLs.
            MyBase.New
            ' The endpoint comes from application settings, so it can change without a rebuild.
            ' The URL is parsed by IsLocalFileSystemWebService, so a value the Uri class rejects
            ' makes this constructor throw.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_rahyabbulk_sms
            ' The settings URL decides the starting credentials. A localhost service on port 1024
            ' or above gets the current Windows user's credentials. Any other URL counts as an
            ' explicit choice, so the Url setter will never change credentials afterwards.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, and that setter sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must run after this
                ' one to put the flag back to False, or the Url setter would never clear these
                ' credentials later.
                Me.UseDefaultCredentials = true
                ' For example, a settings URL with host localhost and port 8080 passes the test.
                ' The instance then starts with default credentials on and this flag False, which
                ' arms the reset in the Url setter.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For every non-local URL the flag starts True. UseDefaultCredentials then keeps
                ' its base default until a caller assigns it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This uses Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol
        ''' or WebClientProtocol sets the base Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading has no side effects. The value is whatever the base class holds,
                ' including a URL set by code that went around this shadowed setter.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when moving away from a localhost service
                ' whose credentials the constructor switched on, and only if no caller has set
                ' them since. The test reads MyBase.Url before it is overwritten below, so these
                ' two steps must stay in this order.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase rather than Me so that useDefaultCredentialsSetExplicitly
                    ' stays False. Going through the shadowed property would mark the value as
                    ' explicit and stop the reset on every later Url change.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Trace: a proxy built for localhost on port 8080 starts with the flag False and
                ' credentials on. Setting a remote host clears the credentials just above. Setting
                ' localhost on port 8080 again afterwards fails the test, because the old URL is
                ' no longer local, so credentials stay off and the constructor's choice is not
                ' reapplied.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is also Shadows, so only assignments made through this type record the choice in
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This returns the base value, which the Url setter may have changed through
                ' MyBase without touching the flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored before the flag is raised. Assigning the value it already
                ' holds still counts as an explicit choice and turns off the automatic reset.
                MyBase.UseDefaultCredentials = value
                ' Once a caller assigns the value here, later Url changes never touch
                ' UseDefaultCredentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' This event is raised only for HelloWorldAsync. The blocking HelloWorld returns its value
        ''' directly and raises nothing.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        ''' <summary>
        ''' Only OndoGetInfoOperationCompleted raises this, once per doGetInfoAsync call, on the
        ''' synchronization context captured when that call started.
        ''' </summary>
        Public Event doGetInfoCompleted As doGetInfoCompletedEventHandler
        
        ''' <summary>
        ''' A failed send arrives through this same event, carrying the error value that
        ''' OndoSendSMSOperationCompleted passes into doSendSMSCompletedEventArgs.
        ''' </summary>
        Public Event doSendSMSCompleted As doSendSMSCompletedEventHandler
        
        ''' <summary>
        ''' The blocking doSendService never raises this. Only replies to doSendServiceAsync do.
        ''' </summary>
        Public Event doSendServiceCompleted As doSendServiceCompletedEventHandler
        
        ''' <summary>
        ''' Handlers get the DataSendOut array reply through doSendServiceArrayCompletedEventArgs
        ''' rather than as a return value.
        ''' </summary>
        Public Event doSendServiceArrayCompleted As doSendServiceArrayCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for doSendArraySMSAsync only, after the whole batch request has
        ''' completed.
        ''' </summary>
        Public Event doSendArraySMSCompleted As doSendArraySMSCompletedEventHandler
        
        ''' <summary>
        ''' Attach before calling doSendSMSArrayCAsync, because the callback tests for handlers only
        ''' when the reply arrives.
        ''' </summary>
        Public Event doSendSMSArrayCCompleted As doSendSMSArrayCCompletedEventHandler
        
        ''' <summary>
        ''' OndoCheckClientIDOperationCompleted checks for handlers at completion time. A handler
        ''' added after the reply arrives never sees it.
        ''' </summary>
        Public Event doCheckClientIDCompleted As doCheckClientIDCompletedEventHandler
        
        ''' <summary>
        ''' Each delivery query has its own event. A handler on this one never sees replies to
        ''' doGetDelivery3Async or to the Older variants.
        ''' </summary>
        Public Event doGetDeliveryCompleted As doGetDeliveryCompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for doGetDelivery3Async replies.
        ''' </summary>
        Public Event doGetDelivery3Completed As doGetDelivery3CompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for doGetDeliveryOlderAsync replies.
        ''' </summary>
        Public Event doGetDeliveryOlderCompleted As doGetDeliveryOlderCompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for doGetDeliveryOlder2Async replies.
        ''' </summary>
        Public Event doGetDeliveryOlder2Completed As doGetDeliveryOlder2CompletedEventHandler
        
        ''' <summary>
        ''' This carries the string reply of doReceiveSMSAsync. The array form has its own event
        ''' below.
        ''' </summary>
        Public Event doReceiveSMSCompleted As doReceiveSMSCompletedEventHandler
        
        ''' <summary>
        ''' This carries the MessageReceive array reply of doReceiveSMSArrayAsync.
        ''' </summary>
        Public Event doReceiveSMSArrayCompleted As doReceiveSMSArrayCompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for doReceiveSMSByFlagAsync. The blocking form returns its string
        ''' directly.
        ''' </summary>
        Public Event doReceiveSMSByFlagCompleted As doReceiveSMSByFlagCompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for getInfoXMLAsync and is separate from doGetInfoCompleted.
        ''' </summary>
        Public Event getInfoXMLCompleted As getInfoXMLCompletedEventHandler
        
        ''' <summary>
        ''' This is document/literal wrapped. The request body is one element named after the
        ''' operation in the service namespace, and the SOAPAction header carries the first string.
        ''' The server dispatches on both, so they must match the service description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/HelloWorld", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' equal the method name. Renaming the function without changing the string breaks the
            ' call. New Object(-1) {} is a zero-length argument array because the operation takes
            ' no parameters.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' Element 0 of the results is the return value. These operations have no ByRef
            ' parameters, so nothing else is read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards Nothing as userState. The Completed handler then sees UserState as Nothing
        ''' and cannot tell overlapping HelloWorld calls apart by it.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' This returns once the request is started. The string reply reaches callers only through
        ''' HelloWorldCompleted.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The callback delegate is created on first use and then reused by every later async
            ' call of this operation on this instance.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the completion raises events
                ' on the proxy that started the call.
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' The userState object identifies this call to CancelAsync. Pass a distinct object if
            ' a particular call may need to be cancelled on its own.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this through the delegate in HelloWorldOperationCompleted, once per
        ''' HelloWorldAsync call, whether the call succeeded or failed.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the call completes, the result and any error are
            ' dropped silently. Attach the handler before starting the call.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that the base class built for this call.
                ' That is why the cast matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, the cancel flag and the user state are passed through unchanged. A
                ' failed call still ends here, with Error set instead of a usable result.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This uses the same wrapped layout as HelloWorld. The parameters become child elements
        ''' named uUsername and uPassword, in that order, so renaming a parameter renames its
        ''' element in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doGetInfo", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doGetInfo(ByVal uUsername As String, ByVal uPassword As String) As String
            ' Arguments are matched to the declared parameters by position, so the array order
            ' must follow the signature exactly.
            Dim results() As Object = Me.Invoke("doGetInfo", New Object() {uUsername, uPassword})
            ' CType passes Nothing through unchanged, so if results(0) is Nothing the caller gets
            ' Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This is a convenience overload. It forwards Nothing as userState to the three-argument
        ''' form, which does the work.
        ''' </summary>
        Public Overloads Sub doGetInfoAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.doGetInfoAsync(uUsername, uPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Several doGetInfo calls can be pending at once on one proxy. Each completion runs
        ''' OndoGetInfoOperationCompleted with that call's own userState.
        ''' </summary>
        Public Overloads Sub doGetInfoAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.doGetInfoOperationCompleted Is Nothing) Then
                Me.doGetInfoOperationCompleted = AddressOf Me.OndoGetInfoOperationCompleted
            End If
            ' The request runs in the background. The completion callback is posted to the
            ' synchronization context that is current at this call, which is the UI thread when
            ' the call starts from a form.
            Me.InvokeAsync("doGetInfo", New Object() {uUsername, uPassword}, Me.doGetInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This mirrors the HelloWorld callback. Results is handed unread to
        ''' doGetInfoCompletedEventArgs, and this callback does not inspect the reply.
        ''' </summary>
        Private Sub OndoGetInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.doGetInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doGetInfoCompleted(Me, New doGetInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The nine parameters map to nine child elements in signature order. The XML serializer
        ''' writes the three Boolean flags as the text true or false, and uUDH goes as an ordinary
        ''' string element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendSMS", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean, ByVal uUDH As String) As String
            ' This blocks the calling thread until the reply arrives or Timeout expires (100
            ' seconds unless changed). Called from a Windows Forms UI thread, it freezes the form
            ' for that time. A SOAP fault arrives as SoapException and a transport failure as
            ' WebException.
            Dim results() As Object = Me.Invoke("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash, uUDH})
            ' The reply is returned as the raw string. This proxy does not parse or validate it,
            ' so interpreting it is up to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards all nine message arguments unchanged, plus Nothing for userState.
        ''' </summary>
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean, ByVal uUDH As String)
            Me.doSendSMSAsync(uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash, uUDH, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array given to InvokeAsync repeats the order used in doSendSMS. Both must
        ''' change together if the signature changes.
        ''' </summary>
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean, ByVal uUDH As String, ByVal userState As Object)
            If (Me.doSendSMSOperationCompleted Is Nothing) Then
                Me.doSendSMSOperationCompleted = AddressOf Me.OndoSendSMSOperationCompleted
            End If
            Me.InvokeAsync("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash, uUDH}, Me.doSendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The Boolean flags and message text are not echoed back. A handler that needs them must
        ''' carry them in userState.
        ''' </summary>
        Private Sub OndoSendSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendSMSCompleted(Me, New doSendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uServiceID is a Long, so it is written as a 64-bit integer element. uUDH comes before
        ''' the service fields here, while in doSendSMS it comes last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendService", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendService(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uUDH As String, ByVal uServiceID As Long, ByVal uServiceCode As String) As String
            Dim results() As Object = Me.Invoke("doSendService", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uUDH, uServiceID, uServiceCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doSendServiceAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uUDH As String, ByVal uServiceID As Long, ByVal uServiceCode As String)
            Me.doSendServiceAsync(uUsername, uPassword, uNumber, uCellphones, uMessage, uUDH, uServiceID, uServiceCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The eight arguments go to InvokeAsync in the same order as in doSendService, with uUDH
        ''' sixth.
        ''' </summary>
        Public Overloads Sub doSendServiceAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uUDH As String, ByVal uServiceID As Long, ByVal uServiceCode As String, ByVal userState As Object)
            If (Me.doSendServiceOperationCompleted Is Nothing) Then
                Me.doSendServiceOperationCompleted = AddressOf Me.OndoSendServiceOperationCompleted
            End If
            Me.InvokeAsync("doSendService", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uUDH, uServiceID, uServiceCode}, Me.doSendServiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The reply given to the handler is the same kind of string that doSendService returns
        ''' directly.
        ''' </summary>
        Private Sub OndoSendServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendServiceCompleted(Me, New doSendServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the single-message operations, this takes one array of DataServiceSendIn items
        ''' and returns a DataSendOut array, so results come back as typed items instead of one
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendServiceArray", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendServiceArray(ByVal uUsername As String, ByVal uPassword As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal uDataSendIn() As DataServiceSendIn) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DataSendOut()
            ' IsNullable False on the item attribute means Nothing entries in uDataSendIn are not
            ' written. The server can then receive fewer items than the array holds.
            Dim results() As Object = Me.Invoke("doSendServiceArray", New Object() {uUsername, uPassword, uDataSendIn})
            ' If results(0) is Nothing, the cast yields Nothing, not an empty array. A caller that
            ' loops over the reply must check for Nothing first.
            Return CType(results(0),DataSendOut())
        End Function
        
        Public Overloads Sub doSendServiceArrayAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uDataSendIn() As DataServiceSendIn)
            Me.doSendServiceArrayAsync(uUsername, uPassword, uDataSendIn, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync finds its metadata through the name string doSendServiceArray. So the async
        ''' path uses the same XmlArrayItem setting as the blocking method.
        ''' </summary>
        Public Overloads Sub doSendServiceArrayAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uDataSendIn() As DataServiceSendIn, ByVal userState As Object)
            If (Me.doSendServiceArrayOperationCompleted Is Nothing) Then
                Me.doSendServiceArrayOperationCompleted = AddressOf Me.OndoSendServiceArrayOperationCompleted
            End If
            Me.InvokeAsync("doSendServiceArray", New Object() {uUsername, uPassword, uDataSendIn}, Me.doSendServiceArrayOperationCompleted, userState)
        End Sub
        
        Private Sub OndoSendServiceArrayOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendServiceArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendServiceArrayCompleted(Me, New doSendServiceArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parallel arrays go out as seven wrapper elements, each holding one item element
        ''' per entry. Entries are related only by their index; nothing in this proxy ties
        ''' uNumber(i) to uMessage(i).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendArraySMS", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendArraySMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber() As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean, ByVal uTopic() As Boolean, ByVal uFlash() As Boolean, ByVal uUDH() As String) As String
            ' The seven arrays are sent as given. Nothing here checks that they have the same
            ' length.
            Dim results() As Object = Me.Invoke("doSendArraySMS", New Object() {uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi, uTopic, uFlash, uUDH})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doSendArraySMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber() As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean, ByVal uTopic() As Boolean, ByVal uFlash() As Boolean, ByVal uUDH() As String)
            Me.doSendArraySMSAsync(uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi, uTopic, uFlash, uUDH, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arrays are placed in the argument array by reference, in the same order as in
        ''' doSendArraySMS.
        ''' </summary>
        Public Overloads Sub doSendArraySMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber() As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean, ByVal uTopic() As Boolean, ByVal uFlash() As Boolean, ByVal uUDH() As String, ByVal userState As Object)
            If (Me.doSendArraySMSOperationCompleted Is Nothing) Then
                Me.doSendArraySMSOperationCompleted = AddressOf Me.OndoSendArraySMSOperationCompleted
            End If
            Me.InvokeAsync("doSendArraySMS", New Object() {uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi, uTopic, uFlash, uUDH}, Me.doSendArraySMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The reply to the whole batch is one string, passed to doSendArraySMSCompletedEventArgs
        ''' without inspection.
        ''' </summary>
        Private Sub OndoSendArraySMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendArraySMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendArraySMSCompleted(Me, New doSendArraySMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same shape as doSendServiceArray but takes DataSendIn items. Both
        ''' operations return DataSendOut arrays, so they share one result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendSMSArrayC", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendSMSArrayC(ByVal uUsername As String, ByVal uPassword As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal uDataSendIn() As DataSendIn) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DataSendOut()
            ' The same IsNullable rule applies to uDataSendIn here, so Nothing entries do not
            ' reach the server.
            Dim results() As Object = Me.Invoke("doSendSMSArrayC", New Object() {uUsername, uPassword, uDataSendIn})
            ' As with doSendServiceArray, a Nothing reply stays Nothing after the cast.
            Return CType(results(0),DataSendOut())
        End Function
        
        Public Overloads Sub doSendSMSArrayCAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uDataSendIn() As DataSendIn)
            Me.doSendSMSArrayCAsync(uUsername, uPassword, uDataSendIn, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the only way to link this batch to its completion when several batches are
        ''' pending.
        ''' </summary>
        Public Overloads Sub doSendSMSArrayCAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uDataSendIn() As DataSendIn, ByVal userState As Object)
            If (Me.doSendSMSArrayCOperationCompleted Is Nothing) Then
                Me.doSendSMSArrayCOperationCompleted = AddressOf Me.OndoSendSMSArrayCOperationCompleted
            End If
            Me.InvokeAsync("doSendSMSArrayC", New Object() {uUsername, uPassword, uDataSendIn}, Me.doSendSMSArrayCOperationCompleted, userState)
        End Sub
        
        Private Sub OndoSendSMSArrayCOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendSMSArrayCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendSMSArrayCCompleted(Me, New doSendSMSArrayCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the user name is sent, with no password parameter, and the client IDs go as one
        ''' string. Nothing here defines how several IDs are separated within it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doCheckClientID", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doCheckClientID(ByVal uUsername As String, ByVal uClientIDs As String) As String
            Dim results() As Object = Me.Invoke("doCheckClientID", New Object() {uUsername, uClientIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doCheckClientIDAsync(ByVal uUsername As String, ByVal uClientIDs As String)
            Me.doCheckClientIDAsync(uUsername, uClientIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' This sends the same two strings as the blocking form, in the same order.
        ''' </summary>
        Public Overloads Sub doCheckClientIDAsync(ByVal uUsername As String, ByVal uClientIDs As String, ByVal userState As Object)
            If (Me.doCheckClientIDOperationCompleted Is Nothing) Then
                Me.doCheckClientIDOperationCompleted = AddressOf Me.OndoCheckClientIDOperationCompleted
            End If
            Me.InvokeAsync("doCheckClientID", New Object() {uUsername, uClientIDs}, Me.doCheckClientIDOperationCompleted, userState)
        End Sub
        
        Private Sub OndoCheckClientIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.doCheckClientIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doCheckClientIDCompleted(Me, New doCheckClientIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' doGetDelivery, doGetDelivery3, doGetDeliveryOlder and doGetDeliveryOlder2 share one
        ''' signature and differ only in operation name and SOAPAction. A wrong name string would
        ''' call another server operation with the same arguments, with no error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doGetDelivery", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doGetDelivery(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            ' uReturnIDs is a single string, so the caller must build any list of IDs before the
            ' call.
            Dim results() As Object = Me.Invoke("doGetDelivery", New Object() {uUsername, uReturnIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doGetDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String)
            Me.doGetDeliveryAsync(uUsername, uReturnIDs, Nothing)
        End Sub
        
        Public Overloads Sub doGetDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            If (Me.doGetDeliveryOperationCompleted Is Nothing) Then
                Me.doGetDeliveryOperationCompleted = AddressOf Me.OndoGetDeliveryOperationCompleted
            End If
            Me.InvokeAsync("doGetDelivery", New Object() {uUsername, uReturnIDs}, Me.doGetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OndoGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.doGetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doGetDeliveryCompleted(Me, New doGetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction here ends in doGetDelivery3. An attribute copied from a neighbouring
        ''' method without editing this string would send the request to the wrong operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doGetDelivery3", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doGetDelivery3(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            Dim results() As Object = Me.Invoke("doGetDelivery3", New Object() {uUsername, uReturnIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doGetDelivery3Async(ByVal uUsername As String, ByVal uReturnIDs As String)
            Me.doGetDelivery3Async(uUsername, uReturnIDs, Nothing)
        End Sub
        
        Public Overloads Sub doGetDelivery3Async(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            If (Me.doGetDelivery3OperationCompleted Is Nothing) Then
                Me.doGetDelivery3OperationCompleted = AddressOf Me.OndoGetDelivery3OperationCompleted
            End If
            Me.InvokeAsync("doGetDelivery3", New Object() {uUsername, uReturnIDs}, Me.doGetDelivery3OperationCompleted, userState)
        End Sub
        
        Private Sub OndoGetDelivery3OperationCompleted(ByVal arg As Object)
            If (Not (Me.doGetDelivery3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doGetDelivery3Completed(Me, New doGetDelivery3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the same two-string request as doGetDelivery, under the doGetDeliveryOlder name
        ''' in both the attribute and the Invoke string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doGetDeliveryOlder", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doGetDeliveryOlder(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            Dim results() As Object = Me.Invoke("doGetDeliveryOlder", New Object() {uUsername, uReturnIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doGetDeliveryOlderAsync(ByVal uUsername As String, ByVal uReturnIDs As String)
            Me.doGetDeliveryOlderAsync(uUsername, uReturnIDs, Nothing)
        End Sub
        
        Public Overloads Sub doGetDeliveryOlderAsync(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            If (Me.doGetDeliveryOlderOperationCompleted Is Nothing) Then
                Me.doGetDeliveryOlderOperationCompleted = AddressOf Me.OndoGetDeliveryOlderOperationCompleted
            End If
            Me.InvokeAsync("doGetDeliveryOlder", New Object() {uUsername, uReturnIDs}, Me.doGetDeliveryOlderOperationCompleted, userState)
        End Sub
        
        Private Sub OndoGetDeliveryOlderOperationCompleted(ByVal arg As Object)
            If (Not (Me.doGetDeliveryOlderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doGetDeliveryOlderCompleted(Me, New doGetDeliveryOlderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the same request again, under doGetDeliveryOlder2. The attribute and the Invoke
        ''' string must name the same operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doGetDeliveryOlder2", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doGetDeliveryOlder2(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            Dim results() As Object = Me.Invoke("doGetDeliveryOlder2", New Object() {uUsername, uReturnIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doGetDeliveryOlder2Async(ByVal uUsername As String, ByVal uReturnIDs As String)
            Me.doGetDeliveryOlder2Async(uUsername, uReturnIDs, Nothing)
        End Sub
        
        Public Overloads Sub doGetDeliveryOlder2Async(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            If (Me.doGetDeliveryOlder2OperationCompleted Is Nothing) Then
                Me.doGetDeliveryOlder2OperationCompleted = AddressOf Me.OndoGetDeliveryOlder2OperationCompleted
            End If
            Me.InvokeAsync("doGetDeliveryOlder2", New Object() {uUsername, uReturnIDs}, Me.doGetDeliveryOlder2OperationCompleted, userState)
        End Sub
        
        Private Sub OndoGetDeliveryOlder2OperationCompleted(ByVal arg As Object)
            If (Not (Me.doGetDeliveryOlder2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doGetDeliveryOlder2Completed(Me, New doGetDeliveryOlder2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uLastRowID is a Long passed by value. The proxy keeps no state between calls, so any
        ''' value to pass next time must be kept by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doReceiveSMS", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long) As String
            Dim results() As Object = Me.Invoke("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long)
            Me.doReceiveSMSAsync(uUsername, uPassword, uLastRowID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Long is boxed into the argument array. The operation's declared signature decides
        ''' how it is written.
        ''' </summary>
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long, ByVal userState As Object)
            If (Me.doReceiveSMSOperationCompleted Is Nothing) Then
                Me.doReceiveSMSOperationCompleted = AddressOf Me.OndoReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID}, Me.doReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSCompleted(Me, New doReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes the same three arguments as doReceiveSMS, but the reply is a MessageReceive
        ''' array instead of one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doReceiveSMSArray", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMSArray(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> MessageReceive()
            Dim results() As Object = Me.Invoke("doReceiveSMSArray", New Object() {uUsername, uPassword, uLastRowID})
            ' A Nothing result stays Nothing after the cast, so an absent reply does not become an
            ' empty array.
            Return CType(results(0),MessageReceive())
        End Function
        
        Public Overloads Sub doReceiveSMSArrayAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long)
            Me.doReceiveSMSArrayAsync(uUsername, uPassword, uLastRowID, Nothing)
        End Sub
        
        Public Overloads Sub doReceiveSMSArrayAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long, ByVal userState As Object)
            If (Me.doReceiveSMSArrayOperationCompleted Is Nothing) Then
                Me.doReceiveSMSArrayOperationCompleted = AddressOf Me.OndoReceiveSMSArrayOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMSArray", New Object() {uUsername, uPassword, uLastRowID}, Me.doReceiveSMSArrayOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReceiveSMSArrayOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSArrayCompleted(Me, New doReceiveSMSArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only the credentials, with no row ID, unlike doReceiveSMS and
        ''' doReceiveSMSArray.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doReceiveSMSByFlag", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMSByFlag(ByVal uUsername As String, ByVal uPassword As String) As String
            Dim results() As Object = Me.Invoke("doReceiveSMSByFlag", New Object() {uUsername, uPassword})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doReceiveSMSByFlagAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.doReceiveSMSByFlagAsync(uUsername, uPassword, Nothing)
        End Sub
        
        Public Overloads Sub doReceiveSMSByFlagAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.doReceiveSMSByFlagOperationCompleted Is Nothing) Then
                Me.doReceiveSMSByFlagOperationCompleted = AddressOf Me.OndoReceiveSMSByFlagOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMSByFlag", New Object() {uUsername, uPassword}, Me.doReceiveSMSByFlagOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReceiveSMSByFlagOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSByFlagCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSByFlagCompleted(Me, New doReceiveSMSByFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes the same two credential arguments as doGetInfo but has its own operation name
        ''' and SOAPAction. The two are separate server operations, even though the proxy handles
        ''' them alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/getInfoXML", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInfoXML(ByVal uUsername As String, ByVal uPassword As String) As String
            Dim results() As Object = Me.Invoke("getInfoXML", New Object() {uUsername, uPassword})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInfoXMLAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.getInfoXMLAsync(uUsername, uPassword, Nothing)
        End Sub
        
        Public Overloads Sub getInfoXMLAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.getInfoXMLOperationCompleted Is Nothing) Then
                Me.getInfoXMLOperationCompleted = AddressOf Me.OngetInfoXMLOperationCompleted
            End If
            Me.InvokeAsync("getInfoXML", New Object() {uUsername, uPassword}, Me.getInfoXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInfoXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.getInfoXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getInfoXMLCompleted(Me, New getInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, and this Shadows member makes it public. It targets
        ''' the pending call that was started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This targets only a call started with the same userState reference. A call started
            ' through an overload without userState had Nothing as its state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether a URL names a service on this machine. The constructor and the Url
        ''' setter both call it, and its answer drives the default-credential switch.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before the Uri constructor is reached, because that
            ' constructor would throw on it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An absent URL counts as not local. If the settings value is Nothing, the
                ' constructor takes its Else branch and the flag starts True.
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here. The exception surfaces
            ' from the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The ordinal case-insensitive compare matches LOCALHOST and localhost alike,
                ' independent of the current culture.
                Return true
            End If
            ' Any other host, or a localhost port below 1024, ends here and leaves default
            ' credentials off.
            Return false
        End Function
    End Class
    
End Namespace
