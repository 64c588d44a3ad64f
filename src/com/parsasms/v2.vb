' Wraps a remote SOAP web service for sending and tracking text messages, reading received
' messages, checking credit, bulk postal-code sends, news, cancellation, payment links and
' pricing. Each operation has a blocking function that calls Invoke and casts the first result,
' plus two Async overloads: the short one forwards with a null user state, and the long one starts
' InvokeAsync with a per-operation SendOrPostCallback. When the call finishes, that callback runs
' the matching On...OperationCompleted method, which raises the public ...Completed event. The
' constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag, so the
' process's default credentials are switched on for a localhost endpoint on a high port and
' switched off again when the URL moves elsewhere, unless a caller has pinned them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.parsasms
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="v2Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class v2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for SendSMS. It stays Nothing until the first SendSMSAsync call
        ''' creates it, and is then reused by every later async call of that operation; each
        ''' following ...OperationCompleted field follows the same lazy, create-once rule for its
        ''' own operation.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMessageIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveMessages2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountForPostalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkSmsToPostalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkRequestInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNewsListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPaymentUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSMSPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Tells the Url setter whether it may reset UseDefaultCredentials. It is false only while
        ''' the constructor's local-endpoint default is still in force, and true once a caller sets
        ''' the property or the endpoint started out non-local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run before the endpoint is assigned.
            MyBase.New
            ' Goes through the shadowed Url setter below, not straight to the base property. The
            ' settings value must be an absolute URI, because IsLocalFileSystemWebService parses
            ' it into a System.Uri on the next line and a malformed value throws out of the
            ' constructor.
            Me.Url = My.MySettings.Default.SMS_SERVICE_com_parsasms_v2
            ' For example, host localhost on port 8080 takes this branch, while any other host, or
            ' localhost on port 80, falls to Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Marks the credentials as a default the class chose, so a later move of Url to a
                ' non-local endpoint may turn them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is pinned at once, so later Url changes never
                ' touch UseDefaultCredentials unless the caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only for references typed as v2. A Url assignment made
        ''' through a SoapHttpClientProtocol reference goes straight to the base and skips the
        ''' credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three conditions: the old URL is local, the credentials are
                ' still the constructor's default, and the new URL is not local. AndAlso
                ' short-circuits, so the new value is parsed only when the first two hold.
                ' Example: constructed for localhost:8080 and then set to a remote host on port
                ' 80, the credentials drop to false; moving from localhost:8080 to localhost:9090
                ' leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit-set flag stays false and
                    ' a later move back to a local URL does not turn the credentials back on.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check compares the old base
                ' URL with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url, so that it can record that the caller chose the
        ''' credential mode. Assignments made through a base-typed reference skip this.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment pins the choice, even one that sets false or repeats the current
                ' value, and the Url setter then never overrides it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSMS2Completed As SendSMS2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMessageIDsCompleted As CheckMessageIDsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReceiveMessagesCompleted As GetReceiveMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReceiveMessages2Completed As GetReceiveMessages2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetCountForPostalCodeCompleted As GetCountForPostalCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event SendBulkSmsToPostalCodeCompleted As SendBulkSmsToPostalCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBulkRequestInfoCompleted As GetBulkRequestInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNewsListCompleted As GetNewsListCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelCompleted As CancelCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPaymentUrlCompleted As GetPaymentUrlCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSMSPriceCompleted As GetSMSPriceCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long) As Long()
            ' Invoke finds this method by name and serializes the object array in the order of its
            ' parameters, so the array must list the arguments in the same order as the signature.
            ' The call blocks until the response arrives, and a SOAP fault surfaces as a
            ' SoapException. The parallel arrays are sent as given, with no length check on this
            ' side.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds})
            ' With the wrapped parameter style the return value is the first element of the
            ' results array. An absent array element casts to Nothing rather than failing.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long)
            ' Passes Nothing as the user state, so the completion event cannot tell overlapping
            ' calls of this operation apart.
            Me.SendSMSAsync(username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            ' The delegate is created once and kept in the field, so repeated async calls reuse
            ' the same callback instance.
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' Returns at once. InvokeAsync later posts the completion to
            ' OnSendSMSOperationCompleted through the synchronization context that was current
            ' when the call started, for example the UI thread of a forms application.
            Me.InvokeAsync("SendSMS", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished async SendSMS call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            ' SendSMSCompletedEvent is the hidden delegate field behind the SendSMSCompleted
            ' event. When no handler is attached, the result, including any error, is dropped
            ' without notice.
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here. The cast unpacks the
                ' results array, the error, the cancel flag and the caller's state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes all four values through unchanged, so handlers must check the error and
                ' cancel flag before reading the result.
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS2(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long) As Long()
            ' Same call pattern as SendSMS, but a single sender, body, send date and class go with
            ' an array of recipients and an array of checking ids, in signature order.
            Dim results() As Object = Me.Invoke("SendSMS2", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds})
            ' The first result element is cast to a Long array.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long)
            ' Forwards with a Nothing user state.
            Me.SendSMS2Async(username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            ' The callback is created on first use and reused afterwards.
            If (Me.SendSMS2OperationCompleted Is Nothing) Then
                Me.SendSMS2OperationCompleted = AddressOf Me.OnSendSMS2OperationCompleted
            End If
            ' Starts the request without blocking. Completion arrives through
            ' OnSendSMS2OperationCompleted.
            Me.InvokeAsync("SendSMS2", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds}, Me.SendSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMS2OperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is subscribed, so an unobserved failure is
            ' lost.
            If (Not (Me.SendSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and user state through unchanged.
                RaiseEvent SendSMS2Completed(Me, New SendSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
            ' Sends the credentials and the array of message ids, and blocks for the reply.
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {username, password, MessageIDs})
            ' The reply is cast to an Integer array. This side does not check that its length
            ' matches MessageIDs.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long)
            ' Forwards with a Nothing user state.
            Me.GetMessageStatusAsync(username, password, MessageIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long, ByVal userState As Object)
            ' Creates the shared completion delegate on the first asynchronous status query.
            If (Me.GetMessageStatusOperationCompleted Is Nothing) Then
                Me.GetMessageStatusOperationCompleted = AddressOf Me.OnGetMessageStatusOperationCompleted
            End If
            ' Uses the same operation name and argument order as the blocking GetMessageStatus, so
            ' both reach the same server method.
            Me.InvokeAsync("GetMessageStatus", New Object() {username, password, MessageIDs}, Me.GetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageStatusOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw completion data wrapped in
                ' GetMessageStatusCompletedEventArgs.
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' Only the two credential strings are sent for this operation.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password})
            ' The result is unboxed as a Double. Under Option Strict Off the conversion runs at
            ' run time, so a mismatched type fails with a cast exception here.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            ' Forwards with a Nothing user state.
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Creates the callback for credit queries once.
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' Starts the query and returns at once.
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion, including any error, is ignored.
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for the GetCreditCompleted handlers.
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckMessageIDs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMessageIDs(ByVal username As String, ByVal password As String, ByVal checkingids() As Long) As Long()
            ' Sends the checking ids array in the third position, matching the signature order.
            Dim results() As Object = Me.Invoke("CheckMessageIDs", New Object() {username, password, checkingids})
            ' The reply is read as a Long array.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long)
            ' Forwards with a Nothing user state.
            Me.CheckMessageIDsAsync(username, password, checkingids, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long, ByVal userState As Object)
            ' Creates the callback for this operation on first use.
            If (Me.CheckMessageIDsOperationCompleted Is Nothing) Then
                Me.CheckMessageIDsOperationCompleted = AddressOf Me.OnCheckMessageIDsOperationCompleted
            End If
            ' The operation name here must match the blocking method's name, because InvokeAsync
            ' looks the method up by that name to serialize the arguments.
            Me.InvokeAsync("CheckMessageIDs", New Object() {username, password, checkingids}, Me.CheckMessageIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckMessageIDsOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.CheckMessageIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and user state to the handlers.
                RaiseEvent CheckMessageIDsCompleted(Me, New CheckMessageIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveMessages(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer) As Messages()
            ' The Integer flag and the destination number are sent after the credentials.
            Dim results() As Object = Me.Invoke("GetReceiveMessages", New Object() {username, password, destNumber, isRead})
            ' The result is cast to an array of the Messages type.
            Return CType(results(0),Messages())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer)
            ' Forwards with a Nothing user state.
            Me.GetReceiveMessagesAsync(username, password, destNumber, isRead, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal userState As Object)
            ' Creates the callback for received-message queries once.
            If (Me.GetReceiveMessagesOperationCompleted Is Nothing) Then
                Me.GetReceiveMessagesOperationCompleted = AddressOf Me.OnGetReceiveMessagesOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetReceiveMessages", New Object() {username, password, destNumber, isRead}, Me.GetReceiveMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveMessagesOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody listens.
            If (Not (Me.GetReceiveMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for GetReceiveMessagesCompleted.
                RaiseEvent GetReceiveMessagesCompleted(Me, New GetReceiveMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveMessages2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveMessages2(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal from As Long) As ReciveMessageViewModel()
            ' Same arguments as GetReceiveMessages plus a trailing Long, in that order.
            Dim results() As Object = Me.Invoke("GetReceiveMessages2", New Object() {username, password, destNumber, isRead, from})
            ' The result is cast to an array of ReciveMessageViewModel, a different element type
            ' from GetReceiveMessages.
            Return CType(results(0),ReciveMessageViewModel())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessages2Async(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal from As Long)
            ' Forwards with a Nothing user state.
            Me.GetReceiveMessages2Async(username, password, destNumber, isRead, from, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessages2Async(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal from As Long, ByVal userState As Object)
            ' Creates this operation's callback, which is separate from GetReceiveMessages'
            ' callback, so the two events never cross.
            If (Me.GetReceiveMessages2OperationCompleted Is Nothing) Then
                Me.GetReceiveMessages2OperationCompleted = AddressOf Me.OnGetReceiveMessages2OperationCompleted
            End If
            ' Argument order must stay the same as in the blocking GetReceiveMessages2.
            Me.InvokeAsync("GetReceiveMessages2", New Object() {username, password, destNumber, isRead, from}, Me.GetReceiveMessages2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveMessages2OperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is subscribed.
            If (Not (Me.GetReceiveMessages2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged.
                RaiseEvent GetReceiveMessages2Completed(Me, New GetReceiveMessages2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCountForPostalCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountForPostalCode(ByVal username As String, ByVal password As String, ByVal postalcode As String) As Integer
            ' Sends the credentials and one postal code string.
            Dim results() As Object = Me.Invoke("GetCountForPostalCode", New Object() {username, password, postalcode})
            ' The single result is unboxed as an Integer.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountForPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String)
            ' Forwards with a Nothing user state.
            Me.GetCountForPostalCodeAsync(username, password, postalcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountForPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.GetCountForPostalCodeOperationCompleted Is Nothing) Then
                Me.GetCountForPostalCodeOperationCompleted = AddressOf Me.OnGetCountForPostalCodeOperationCompleted
            End If
            ' Starts the count query without blocking.
            Me.InvokeAsync("GetCountForPostalCode", New Object() {username, password, postalcode}, Me.GetCountForPostalCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountForPostalCodeOperationCompleted(ByVal arg As Object)
            ' Without handlers the count is discarded.
            If (Not (Me.GetCountForPostalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for GetCountForPostalCodeCompleted.
                RaiseEvent GetCountForPostalCodeCompleted(Me, New GetCountForPostalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSmsToPostalCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkSmsToPostalCode(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer) As Long
            ' Nine arguments go out in signature order. The SendType enum and the Date are
            ' serialized by the XML serializer along with the rest.
            Dim results() As Object = Me.Invoke("SendBulkSmsToPostalCode", New Object() {username, password, postalcode, originator, content, sendType, sendDate, startIndex, count})
            ' The single result is unboxed as a Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendBulkSmsToPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer)
            ' Forwards with a Nothing user state.
            Me.SendBulkSmsToPostalCodeAsync(username, password, postalcode, originator, content, sendType, sendDate, startIndex, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSmsToPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.SendBulkSmsToPostalCodeOperationCompleted Is Nothing) Then
                Me.SendBulkSmsToPostalCodeOperationCompleted = AddressOf Me.OnSendBulkSmsToPostalCodeOperationCompleted
            End If
            ' Uses the same nine-argument order as the blocking call.
            Me.InvokeAsync("SendBulkSmsToPostalCode", New Object() {username, password, postalcode, originator, content, sendType, sendDate, startIndex, count}, Me.SendBulkSmsToPostalCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBulkSmsToPostalCodeOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.SendBulkSmsToPostalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and user state through.
                RaiseEvent SendBulkSmsToPostalCodeCompleted(Me, New SendBulkSmsToPostalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkRequestInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkRequestInfo(ByVal username As String, ByVal password As String, ByVal requestId As Long) As RequestInfo
            ' Sends the credentials and a single Long request id.
            Dim results() As Object = Me.Invoke("GetBulkRequestInfo", New Object() {username, password, requestId})
            ' The result is cast to the RequestInfo type, and a missing element yields Nothing.
            Return CType(results(0),RequestInfo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBulkRequestInfoAsync(ByVal username As String, ByVal password As String, ByVal requestId As Long)
            ' Forwards with a Nothing user state.
            Me.GetBulkRequestInfoAsync(username, password, requestId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBulkRequestInfoAsync(ByVal username As String, ByVal password As String, ByVal requestId As Long, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.GetBulkRequestInfoOperationCompleted Is Nothing) Then
                Me.GetBulkRequestInfoOperationCompleted = AddressOf Me.OnGetBulkRequestInfoOperationCompleted
            End If
            ' Starts the lookup without blocking.
            Me.InvokeAsync("GetBulkRequestInfo", New Object() {username, password, requestId}, Me.GetBulkRequestInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkRequestInfoOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.GetBulkRequestInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for GetBulkRequestInfoCompleted.
                RaiseEvent GetBulkRequestInfoCompleted(Me, New GetBulkRequestInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNewsList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNewsList(ByVal username As String, ByVal password As String) As News()
            ' Only the credentials are sent.
            Dim results() As Object = Me.Invoke("GetNewsList", New Object() {username, password})
            ' The result is cast to an array of the News type.
            Return CType(results(0),News())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNewsListAsync(ByVal username As String, ByVal password As String)
            ' Forwards with a Nothing user state.
            Me.GetNewsListAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNewsListAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.GetNewsListOperationCompleted Is Nothing) Then
                Me.GetNewsListOperationCompleted = AddressOf Me.OnGetNewsListOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetNewsList", New Object() {username, password}, Me.GetNewsListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNewsListOperationCompleted(ByVal arg As Object)
            ' Without handlers the list is dropped.
            If (Not (Me.GetNewsListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged.
                RaiseEvent GetNewsListCompleted(Me, New GetNewsListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Cancel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cancel(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
            ' Calls the remote Cancel operation with the message ids. This is unrelated to
            ' cancelling a pending asynchronous call, which is what CancelAsync1 does.
            Dim results() As Object = Me.Invoke("Cancel", New Object() {username, password, MessageIDs})
            ' The reply is read as an Integer array.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long)
            ' Forwards with a Nothing user state. Because this operation's async method is named
            ' CancelAsync, the base class's CancelAsync is reached through CancelAsync1 instead.
            Me.CancelAsync(username, password, MessageIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.CancelOperationCompleted Is Nothing) Then
                Me.CancelOperationCompleted = AddressOf Me.OnCancelOperationCompleted
            End If
            ' Starts the remote Cancel operation without blocking.
            Me.InvokeAsync("Cancel", New Object() {username, password, MessageIDs}, Me.CancelOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.CancelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for CancelCompleted.
                RaiseEvent CancelCompleted(Me, New CancelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPaymentUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentUrl(ByVal username As String, ByVal price As Integer) As String
            ' Unlike most operations, only a username and an Integer price are sent, with no
            ' password.
            Dim results() As Object = Me.Invoke("GetPaymentUrl", New Object() {username, price})
            ' The result is cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentUrlAsync(ByVal username As String, ByVal price As Integer)
            ' Forwards with a Nothing user state.
            Me.GetPaymentUrlAsync(username, price, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentUrlAsync(ByVal username As String, ByVal price As Integer, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.GetPaymentUrlOperationCompleted Is Nothing) Then
                Me.GetPaymentUrlOperationCompleted = AddressOf Me.OnGetPaymentUrlOperationCompleted
            End If
            ' Argument order must match the blocking GetPaymentUrl.
            Me.InvokeAsync("GetPaymentUrl", New Object() {username, price}, Me.GetPaymentUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPaymentUrlOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is subscribed.
            If (Not (Me.GetPaymentUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged.
                RaiseEvent GetPaymentUrlCompleted(Me, New GetPaymentUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSMSPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSMSPrice(ByVal userid As Integer, ByVal message As String, ByVal Fromnumber As String, ByVal Tonumber As String) As Integer
            ' An Integer userid takes the place of the username and password pair, followed by the
            ' message text and the two numbers.
            Dim results() As Object = Me.Invoke("GetSMSPrice", New Object() {userid, message, Fromnumber, Tonumber})
            ' The single result is unboxed as an Integer.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSMSPriceAsync(ByVal userid As Integer, ByVal message As String, ByVal Fromnumber As String, ByVal Tonumber As String)
            ' Forwards with a Nothing user state.
            Me.GetSMSPriceAsync(userid, message, Fromnumber, Tonumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSMSPriceAsync(ByVal userid As Integer, ByVal message As String, ByVal Fromnumber As String, ByVal Tonumber As String, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.GetSMSPriceOperationCompleted Is Nothing) Then
                Me.GetSMSPriceOperationCompleted = AddressOf Me.OnGetSMSPriceOperationCompleted
            End If
            ' Starts the price query without blocking.
            Me.InvokeAsync("GetSMSPrice", New Object() {userid, message, Fromnumber, Tonumber}, Me.GetSMSPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSMSPriceOperationCompleted(ByVal arg As Object)
            ' Without handlers the price is discarded.
            If (Not (Me.GetSMSPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for GetSMSPriceCompleted.
                RaiseEvent GetSMSPriceCompleted(Me, New GetSMSPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub CancelAsync1(ByVal userState As Object)
            ' Cancels a pending asynchronous call that was started with the same userState object.
            ' Its completion event then reports the cancel flag as true.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides what counts as a local endpoint for the credential logic in the constructor and
        ''' the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, is treated as not local without being
            ' parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI, or the System.Uri constructor throws
            ' UriFormatException, which propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
