' Exposes the operations of a remote SOAP service (sending SMS and sound messages, delivery and
' received-message queries, file upload and account info) as methods of a SoapHttpClientProtocol
' subclass. Each operation has a blocking function that hands its arguments to Invoke and casts
' the first result. It also has two asynchronous overloads that pass the same arguments to
' InvokeAsync with a lazily created callback, and that callback turns the base class's completion
' args into a typed event. The constructor takes the endpoint address from application settings.
' The shadowed Url and UseDefaultCredentials properties share one flag recording whether
' credentials were chosen by the caller or switched on implicitly for a local endpoint, so that
' moving the address off the local host can drop implicit credentials. No operation needs another
' to be called first, and each one sends its own username and password.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.tsms.www
    
    ''' <summary>
    ''' WebServiceBinding names the binding and namespace the operations belong to. Each SoapInclude
    ''' registers one of the four result types with the SOAP-encoded serializer used by the
    ''' RPC-style methods below. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="tsms_Binding", [Namespace]:="http://sms.tsms.ir/"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(SMS_SERVICE.ir.tsms.www.objectInfo)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(SMS_SERVICE.ir.tsms.www.object3)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(SMS_SERVICE.ir.tsms.www.object2)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(SMS_SERVICE.ir.tsms.www.object1))>  _
    Public Class tsmsSoapService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields holds one cached completion delegate per operation. It stays
        ''' Nothing until the first asynchronous call of that operation creates it, and every later
        ''' call of that operation reuses it. The same pattern holds for every field down to
        ''' UserInfoOperationCompleted.
        ''' </summary>
        Private sendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendSmsExtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendSmsGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliverySmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WsdlCheckSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendSoundOfTextOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendSoundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliverySoundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliverySmsGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsReceivedIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendSoundOfPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when UseDefaultCredentials counts as the caller's choice. That happens after any
        ''' assignment through the shadowed property, or when the constructor saw a non-local
        ''' endpoint. It is False only when the constructor itself turned default credentials on for
        ''' a local endpoint. The Url setter reads it to decide whether it may turn those
        ''' credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs before the settings-driven address is assigned below
            ' through the shadowed setter.
            MyBase.New
            ' Me.Url goes through the shadowed setter rather than straight to the base, so the
            ' local-to-remote credential check runs even here. Because the address comes from
            ' application settings, pointing the client elsewhere is a settings change.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_tsms_www_tsmsSoapService
            ' For example, host localhost on port 8080 counts as local and switches default
            ' credentials on. The same host on port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The assignment above goes through the shadowed property, which sets the flag to
                ' True, so the flag must be reset to False after it, not before. Reversing the two
                ' steps would leave these implicit credentials looking explicit, and a later move
                ' to a remote Url would keep them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the current credential setting is treated as explicit,
                ' so no later Url change will touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment made through this class, including the
        ''' constructor's, passes through the credential check. Shadows does not override, so code
        ''' that holds the object as SoapHttpClientProtocol and sets Url there reaches the base
        ''' property and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three conditions hold: the current
                ' address is local, those credentials were set implicitly, and the new address is
                ' not local. Example: built for localhost on port 8080 and then pointed at a
                ' remote host, UseDefaultCredentials turns False. Had the caller assigned
                ' UseDefaultCredentials itself, it stays as set. AndAlso means the new value is
                ' parsed only when the first two tests pass, and only then can a malformed new
                ' address throw from Uri parsing before anything is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False. Nothing here
                    ' turns default credentials back on if the address later returns to a local
                    ' one.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check compares the old
                ' base value with the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, even of the value already in effect,
        ''' marks the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter never clears UseDefaultCredentials for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event sendSmsCompleted As sendSmsCompletedEventHandler
        
        '''<remarks/>
        Public Event sendSmsExtCompleted As sendSmsExtCompletedEventHandler
        
        '''<remarks/>
        Public Event sendSmsGroupCompleted As sendSmsGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDeliverySmsCompleted As GetDeliverySmsCompletedEventHandler
        
        '''<remarks/>
        Public Event WsdlCheckSendCompleted As WsdlCheckSendCompletedEventHandler
        
        '''<remarks/>
        Public Event sendSoundOfTextCompleted As sendSoundOfTextCompletedEventHandler
        
        '''<remarks/>
        Public Event sendSoundCompleted As sendSoundCompletedEventHandler
        
        '''<remarks/>
        Public Event uploadCompleted As uploadCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDeliverySoundCompleted As GetDeliverySoundCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDeliverySmsGroupCompleted As GetDeliverySmsGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSmsReceivedCompleted As GetSmsReceivedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSmsReceivedIdCompleted As GetSmsReceivedIdCompletedEventHandler
        
        '''<remarks/>
        Public Event sendSoundOfPatternCompleted As sendSoundOfPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event UserInfoCompleted As UserInfoCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSms(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String) As Integer()
            ' Invoke finds this method by the name string and encodes the argument array in RPC
            ' style against this method's parameters. The string must therefore keep matching the
            ' method name, and the array must keep the parameter order: username, password, the
            ' four arrays, then messageid. Nothing here compares the lengths of the four arrays. A
            ' SOAP fault or transport error surfaces as an exception from Invoke on the calling
            ' thread.
            Dim results() As Object = Me.Invoke("sendSms", New Object() {username, password, sms_number, mobile, msg, mclass, messageid})
            ' results(0) holds the operation's return value. CType yields Nothing when the server
            ' returned none, and throws InvalidCastException if the decoded value is not an
            ' Integer array.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSmsAsync(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String)
            ' Forwards with a Nothing userState, so every call started through this overload
            ' reaches the handler with Nothing as its UserState.
            Me.sendSmsAsync(username, password, sms_number, mobile, msg, mclass, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSmsAsync(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String, ByVal userState As Object)
            ' The delegate is created once per instance on first use and reused for every later
            ' asynchronous sendSms.
            If (Me.sendSmsOperationCompleted Is Nothing) Then
                Me.sendSmsOperationCompleted = AddressOf Me.OnsendSmsOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the cached callback with an
            ' InvokeCompletedEventArgs carrying the results, any error, the cancelled flag and
            ' this userState.
            Me.InvokeAsync("sendSms", New Object() {username, password, sms_number, mobile, msg, mclass, messageid}, Me.sendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous sendSms finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnsendSmsOperationCompleted(ByVal arg As Object)
            ' sendSmsCompletedEvent is the hidden backing field VB creates for the event. It is
            ' Nothing when no handler is attached, and then the outcome, including any error, is
            ' dropped without notice.
            If (Not (Me.sendSmsCompletedEvent) Is Nothing) Then
                ' The cast is needed because the SendOrPostCallback signature passes the
                ' completion args only as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array goes to the typed args unchanged, together with Error,
                ' Cancelled and UserState; the typed args class decides how the result is read.
                RaiseEvent sendSmsCompleted(Me, New sendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSmsExt(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String, ByVal send_dates() As Integer) As Integer()
            ' Same wire shape as sendSms, with send_dates appended as the eighth and last
            ' argument. Moving it elsewhere in the array would send the values under the wrong
            ' parameters.
            Dim results() As Object = Me.Invoke("sendSmsExt", New Object() {username, password, sms_number, mobile, msg, mclass, messageid, send_dates})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSmsExtAsync(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String, ByVal send_dates() As Integer)
            ' Forwards with a Nothing userState, as every short overload in this class does.
            Me.sendSmsExtAsync(username, password, sms_number, mobile, msg, mclass, messageid, send_dates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSmsExtAsync(ByVal username As String, ByVal password As String, ByVal sms_number() As String, ByVal mobile() As String, ByVal msg() As String, ByVal mclass() As String, ByVal messageid As String, ByVal send_dates() As Integer, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the completion delegate, as for sendSms.
            If (Me.sendSmsExtOperationCompleted Is Nothing) Then
                Me.sendSmsExtOperationCompleted = AddressOf Me.OnsendSmsExtOperationCompleted
            End If
            ' This argument array must match the blocking sendSmsExt in order, since both are
            ' encoded against that method's parameter list.
            Me.InvokeAsync("sendSmsExt", New Object() {username, password, sms_number, mobile, msg, mclass, messageid, send_dates}, Me.sendSmsExtOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendSmsExtOperationCompleted(ByVal arg As Object)
            ' Without an attached handler, the result of the asynchronous sendSmsExt is discarded.
            If (Not (Me.sendSmsExtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendSmsExtCompleted(Me, New sendSmsExtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSmsGroup(ByVal username As String, ByVal password As String, ByVal sms_number As String, ByVal mobile As String, ByVal msg As String, ByVal mclass As Integer, ByVal messageid As String) As <System.Xml.Serialization.SoapElementAttribute("sendSmsResult")> Integer()
            ' Unlike sendSms, every recipient field here is a single String and mclass is an
            ' Integer, so one call carries one value per field. The attribute on the return type
            ' names the response element sendSmsResult, and the result is read under that name.
            Dim results() As Object = Me.Invoke("sendSmsGroup", New Object() {username, password, sms_number, mobile, msg, mclass, messageid})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSmsGroupAsync(ByVal username As String, ByVal password As String, ByVal sms_number As String, ByVal mobile As String, ByVal msg As String, ByVal mclass As Integer, ByVal messageid As String)
            ' Short overload: the completion handler will see Nothing as UserState.
            Me.sendSmsGroupAsync(username, password, sms_number, mobile, msg, mclass, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSmsGroupAsync(ByVal username As String, ByVal password As String, ByVal sms_number As String, ByVal mobile As String, ByVal msg As String, ByVal mclass As Integer, ByVal messageid As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use, as for the other operations.
            If (Me.sendSmsGroupOperationCompleted Is Nothing) Then
                Me.sendSmsGroupOperationCompleted = AddressOf Me.OnsendSmsGroupOperationCompleted
            End If
            ' The userState passed here comes back unchanged as UserState in
            ' sendSmsGroupCompleted.
            Me.InvokeAsync("sendSmsGroup", New Object() {username, password, sms_number, mobile, msg, mclass, messageid}, Me.sendSmsGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendSmsGroupOperationCompleted(ByVal arg As Object)
            ' No handler attached means no event and no report of errors.
            If (Not (Me.sendSmsGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendSmsGroupCompleted(Me, New sendSmsGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function GetDeliverySms(ByVal username As String, ByVal password As String, ByVal recipientIds() As Integer) As Integer()
            ' The ids travel as one Integer array. Nothing guards against an empty or Nothing
            ' array before the request is made.
            Dim results() As Object = Me.Invoke("GetDeliverySms", New Object() {username, password, recipientIds})
            ' Result cast as in sendSms, so a Nothing return passes through as Nothing.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySmsAsync(ByVal username As String, ByVal password As String, ByVal recipientIds() As Integer)
            ' Short overload with a Nothing userState.
            Me.GetDeliverySmsAsync(username, password, recipientIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySmsAsync(ByVal username As String, ByVal password As String, ByVal recipientIds() As Integer, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.GetDeliverySmsOperationCompleted Is Nothing) Then
                Me.GetDeliverySmsOperationCompleted = AddressOf Me.OnGetDeliverySmsOperationCompleted
            End If
            ' Argument order matches the blocking GetDeliverySms: credentials, then recipientIds.
            Me.InvokeAsync("GetDeliverySms", New Object() {username, password, recipientIds}, Me.GetDeliverySmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliverySmsOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.GetDeliverySmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliverySmsCompleted(Me, New GetDeliverySmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function WsdlCheckSend(ByVal username As String, ByVal password As String, ByVal messageid As String) As Integer()
            ' Sends only credentials and a messageid, yet the result is still an Integer array,
            ' cast the same way as in sendSms.
            Dim results() As Object = Me.Invoke("WsdlCheckSend", New Object() {username, password, messageid})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub WsdlCheckSendAsync(ByVal username As String, ByVal password As String, ByVal messageid As String)
            ' Short overload with a Nothing userState.
            Me.WsdlCheckSendAsync(username, password, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WsdlCheckSendAsync(ByVal username As String, ByVal password As String, ByVal messageid As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.WsdlCheckSendOperationCompleted Is Nothing) Then
                Me.WsdlCheckSendOperationCompleted = AddressOf Me.OnWsdlCheckSendOperationCompleted
            End If
            Me.InvokeAsync("WsdlCheckSend", New Object() {username, password, messageid}, Me.WsdlCheckSendOperationCompleted, userState)
        End Sub
        
        Private Sub OnWsdlCheckSendOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.WsdlCheckSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WsdlCheckSendCompleted(Me, New WsdlCheckSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSoundOfText(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal msg As String, ByVal speaker As String, ByVal gainLevel As Integer, ByVal pitchLevel As Integer, ByVal punctuationLevel As Integer, ByVal speechSpeedLevel As Integer, ByVal toneLevel As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String) As Integer()
            ' Thirteen arguments in a fixed order: five Integer levels, then tryCount and
            ' MinuteBetweenTry, sit between speaker and messageid. Swapping any two Integers would
            ' still compile and serialize, but would send the values under the wrong parameter
            ' names, so edits must keep this array aligned with the parameter list.
            Dim results() As Object = Me.Invoke("sendSoundOfText", New Object() {username, password, phones, msg, speaker, gainLevel, pitchLevel, punctuationLevel, speechSpeedLevel, toneLevel, tryCount, MinuteBetweenTry, messageid})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSoundOfTextAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal msg As String, ByVal speaker As String, ByVal gainLevel As Integer, ByVal pitchLevel As Integer, ByVal punctuationLevel As Integer, ByVal speechSpeedLevel As Integer, ByVal toneLevel As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String)
            ' Short overload with a Nothing userState.
            Me.sendSoundOfTextAsync(username, password, phones, msg, speaker, gainLevel, pitchLevel, punctuationLevel, speechSpeedLevel, toneLevel, tryCount, MinuteBetweenTry, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSoundOfTextAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal msg As String, ByVal speaker As String, ByVal gainLevel As Integer, ByVal pitchLevel As Integer, ByVal punctuationLevel As Integer, ByVal speechSpeedLevel As Integer, ByVal toneLevel As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.sendSoundOfTextOperationCompleted Is Nothing) Then
                Me.sendSoundOfTextOperationCompleted = AddressOf Me.OnsendSoundOfTextOperationCompleted
            End If
            ' The same thirteen values as the blocking call, followed by the callback and
            ' userState.
            Me.InvokeAsync("sendSoundOfText", New Object() {username, password, phones, msg, speaker, gainLevel, pitchLevel, punctuationLevel, speechSpeedLevel, toneLevel, tryCount, MinuteBetweenTry, messageid}, Me.sendSoundOfTextOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendSoundOfTextOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.sendSoundOfTextCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendSoundOfTextCompleted(Me, New sendSoundOfTextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSound(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal title As String, ByVal soundid As Integer, ByVal soundIdType As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String) As Integer()
            ' phones is a single String here, not an array. soundid and soundIdType are adjacent
            ' Integers, so a swap between them would go unnoticed by the compiler.
            Dim results() As Object = Me.Invoke("sendSound", New Object() {username, password, phones, title, soundid, soundIdType, tryCount, MinuteBetweenTry, messageid})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSoundAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal title As String, ByVal soundid As Integer, ByVal soundIdType As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String)
            ' Short overload with a Nothing userState.
            Me.sendSoundAsync(username, password, phones, title, soundid, soundIdType, tryCount, MinuteBetweenTry, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSoundAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal title As String, ByVal soundid As Integer, ByVal soundIdType As Integer, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.sendSoundOperationCompleted Is Nothing) Then
                Me.sendSoundOperationCompleted = AddressOf Me.OnsendSoundOperationCompleted
            End If
            ' The nine values must stay in the blocking sendSound's order.
            Me.InvokeAsync("sendSound", New Object() {username, password, phones, title, soundid, soundIdType, tryCount, MinuteBetweenTry, messageid}, Me.sendSoundOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendSoundOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.sendSoundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendSoundCompleted(Me, New sendSoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function upload(ByVal username As String, ByVal password As String, ByVal title As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="base64Binary")> ByVal binaryfile() As Byte) As <System.Xml.Serialization.SoapElementAttribute("uploadResponse")> Integer()
            ' DataType base64Binary makes the serializer write binaryfile as base64 text, so the
            ' request body grows to about four thirds of the file size. For example, 3,000 bytes
            ' become 4,000 characters. The whole array is held in memory for the call. The return
            ' element is named uploadResponse.
            Dim results() As Object = Me.Invoke("upload", New Object() {username, password, title, binaryfile})
            ' Result cast to an Integer array as in the other send calls.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub uploadAsync(ByVal username As String, ByVal password As String, ByVal title As String, ByVal binaryfile() As Byte)
            ' Short overload with a Nothing userState.
            Me.uploadAsync(username, password, title, binaryfile, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub uploadAsync(ByVal username As String, ByVal password As String, ByVal title As String, ByVal binaryfile() As Byte, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.uploadOperationCompleted Is Nothing) Then
                Me.uploadOperationCompleted = AddressOf Me.OnuploadOperationCompleted
            End If
            ' The byte array is placed in the argument array as is, between title and the
            ' callback.
            Me.InvokeAsync("upload", New Object() {username, password, title, binaryfile}, Me.uploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnuploadOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.uploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uploadCompleted(Me, New uploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function GetDeliverySound(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsound As Integer) As <System.Xml.Serialization.SoapElementAttribute("GetDeliverySoundResponse")> SMS_SERVICE.ir.tsms.www.object1()
            ' Returns an array of object1 rather than Integers, read from the element
            ' GetDeliverySoundResponse. object1 is also listed among the class's SoapInclude
            ' types.
            Dim results() As Object = Me.Invoke("GetDeliverySound", New Object() {username, password, phones, idsendsound})
            ' A response decoded as any other type throws InvalidCastException here, while Nothing
            ' passes through as Nothing.
            Return CType(results(0),SMS_SERVICE.ir.tsms.www.object1())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySoundAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsound As Integer)
            ' Short overload with a Nothing userState.
            Me.GetDeliverySoundAsync(username, password, phones, idsendsound, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySoundAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsound As Integer, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.GetDeliverySoundOperationCompleted Is Nothing) Then
                Me.GetDeliverySoundOperationCompleted = AddressOf Me.OnGetDeliverySoundOperationCompleted
            End If
            ' phones and idsendsound follow the credentials in the same order as the blocking
            ' call.
            Me.InvokeAsync("GetDeliverySound", New Object() {username, password, phones, idsendsound}, Me.GetDeliverySoundOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliverySoundOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.GetDeliverySoundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliverySoundCompleted(Me, New GetDeliverySoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function GetDeliverySmsGroup(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsms As Integer) As <System.Xml.Serialization.SoapElementAttribute("GetDeliverySmsGroupResponse")> SMS_SERVICE.ir.tsms.www.object2()
            ' Same argument shape as GetDeliverySound, but keyed by idsendsms and returning
            ' object2 items.
            Dim results() As Object = Me.Invoke("GetDeliverySmsGroup", New Object() {username, password, phones, idsendsms})
            ' Cast to object2(), so Nothing stays Nothing and any other type throws
            ' InvalidCastException.
            Return CType(results(0),SMS_SERVICE.ir.tsms.www.object2())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySmsGroupAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsms As Integer)
            ' Short overload with a Nothing userState.
            Me.GetDeliverySmsGroupAsync(username, password, phones, idsendsms, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDeliverySmsGroupAsync(ByVal username As String, ByVal password As String, ByVal phones As String, ByVal idsendsms As Integer, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.GetDeliverySmsGroupOperationCompleted Is Nothing) Then
                Me.GetDeliverySmsGroupOperationCompleted = AddressOf Me.OnGetDeliverySmsGroupOperationCompleted
            End If
            Me.InvokeAsync("GetDeliverySmsGroup", New Object() {username, password, phones, idsendsms}, Me.GetDeliverySmsGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliverySmsGroupOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.GetDeliverySmsGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliverySmsGroupCompleted(Me, New GetDeliverySmsGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function GetSmsReceived(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("GetSmsReceivedResponse")> SMS_SERVICE.ir.tsms.www.object3()
            ' Sends only credentials. The result is decoded as an object3 array under the element
            ' GetSmsReceivedResponse.
            Dim results() As Object = Me.Invoke("GetSmsReceived", New Object() {username, password})
            ' Cast to object3(), the same item type that GetSmsReceivedId returns.
            Return CType(results(0),SMS_SERVICE.ir.tsms.www.object3())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSmsReceivedAsync(ByVal username As String, ByVal password As String)
            ' Short overload with a Nothing userState.
            Me.GetSmsReceivedAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSmsReceivedAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.GetSmsReceivedOperationCompleted Is Nothing) Then
                Me.GetSmsReceivedOperationCompleted = AddressOf Me.OnGetSmsReceivedOperationCompleted
            End If
            Me.InvokeAsync("GetSmsReceived", New Object() {username, password}, Me.GetSmsReceivedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsReceivedOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.GetSmsReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmsReceivedCompleted(Me, New GetSmsReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function GetSmsReceivedId(ByVal username As String, ByVal password As String, ByVal id As Integer) As <System.Xml.Serialization.SoapElementAttribute("GetSmsReceivedIdResponse")> SMS_SERVICE.ir.tsms.www.object3()
            ' Adds an Integer id to the GetSmsReceived request and decodes the same object3 item
            ' type, so callers can process both results with one piece of code.
            Dim results() As Object = Me.Invoke("GetSmsReceivedId", New Object() {username, password, id})
            Return CType(results(0),SMS_SERVICE.ir.tsms.www.object3())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSmsReceivedIdAsync(ByVal username As String, ByVal password As String, ByVal id As Integer)
            ' Short overload with a Nothing userState.
            Me.GetSmsReceivedIdAsync(username, password, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSmsReceivedIdAsync(ByVal username As String, ByVal password As String, ByVal id As Integer, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.GetSmsReceivedIdOperationCompleted Is Nothing) Then
                Me.GetSmsReceivedIdOperationCompleted = AddressOf Me.OnGetSmsReceivedIdOperationCompleted
            End If
            Me.InvokeAsync("GetSmsReceivedId", New Object() {username, password, id}, Me.GetSmsReceivedIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsReceivedIdOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.GetSmsReceivedIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmsReceivedIdCompleted(Me, New GetSmsReceivedIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function sendSoundOfPattern(ByVal username As String, ByVal password As String, ByVal phone As String, ByVal title As String, ByVal patternid As Integer, ByVal patternVariables() As String, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String) As <System.Xml.Serialization.SoapElementAttribute("sendSoundOfPatternResponse")> Integer()
            ' phone is a single String and patternVariables is a String array sent as one
            ' argument, nine values in all. Their order in this array must match the parameter
            ' list.
            Dim results() As Object = Me.Invoke("sendSoundOfPattern", New Object() {username, password, phone, title, patternid, patternVariables, tryCount, MinuteBetweenTry, messageid})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendSoundOfPatternAsync(ByVal username As String, ByVal password As String, ByVal phone As String, ByVal title As String, ByVal patternid As Integer, ByVal patternVariables() As String, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String)
            ' Short overload with a Nothing userState.
            Me.sendSoundOfPatternAsync(username, password, phone, title, patternid, patternVariables, tryCount, MinuteBetweenTry, messageid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendSoundOfPatternAsync(ByVal username As String, ByVal password As String, ByVal phone As String, ByVal title As String, ByVal patternid As Integer, ByVal patternVariables() As String, ByVal tryCount As Integer, ByVal MinuteBetweenTry As Integer, ByVal messageid As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.sendSoundOfPatternOperationCompleted Is Nothing) Then
                Me.sendSoundOfPatternOperationCompleted = AddressOf Me.OnsendSoundOfPatternOperationCompleted
            End If
            ' Same nine values in the same order as the blocking call, then the callback and
            ' userState.
            Me.InvokeAsync("sendSoundOfPattern", New Object() {username, password, phone, title, patternid, patternVariables, tryCount, MinuteBetweenTry, messageid}, Me.sendSoundOfPatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendSoundOfPatternOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.sendSoundOfPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendSoundOfPatternCompleted(Me, New sendSoundOfPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>  _
        Public Function UserInfo(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("UserInfoResponse")> SMS_SERVICE.ir.tsms.www.objectInfo()
            ' Sends only credentials. The result is decoded as an objectInfo array, the remaining
            ' SoapInclude type on the class.
            Dim results() As Object = Me.Invoke("UserInfo", New Object() {username, password})
            ' Cast to objectInfo(); Nothing passes through and any other type throws
            ' InvalidCastException.
            Return CType(results(0),SMS_SERVICE.ir.tsms.www.objectInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserInfoAsync(ByVal username As String, ByVal password As String)
            ' Short overload with a Nothing userState.
            Me.UserInfoAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserInfoAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use.
            If (Me.UserInfoOperationCompleted Is Nothing) Then
                Me.UserInfoOperationCompleted = AddressOf Me.OnUserInfoOperationCompleted
            End If
            Me.InvokeAsync("UserInfo", New Object() {username, password}, Me.UserInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserInfoOperationCompleted(ByVal arg As Object)
            ' Event raised only when a handler is attached.
            If (Not (Me.UserInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserInfoCompleted(Me, New UserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows rather than overrides, so calling CancelAsync through a variable typed as
            ' the base class reaches the base method directly; both paths end in the same call.
            ' userState must be the object that was given to the asynchronous overload of the call
            ' to cancel. The completion handler passes the reported Cancelled flag on in the typed
            ' args.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is answered with False before any parsing, so an unset address never reaches
            ' the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, so a bad
            ' address in settings makes the constructor throw here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the address gives no port, Uri supplies the scheme's default, 80 for http or
            ' 443 for https, and both fall below 1024, so such an address is never local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
