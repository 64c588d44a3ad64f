Option Strict Off
Option Explicit On


Namespace ir.sms1000
    
    ''' <summary>
    ''' Client for the smspro service (smsproSoap binding), in the namespace of the same vendor's
    ''' sms service (ir.rahyabbulk). Each operation has a blocking method and two Async overloads
    ''' that report through the matching Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="smsproSoap", [Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class smspro
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for asynchronous doSendSMS calls. It is built on the first
        ''' doSendSMSAsync call and reused by every later one, so each call does not create a new
        ''' delegate.
        ''' </summary>
        Private doSendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion callback for getInfoAsync. Like the other three callback fields, it
        ''' starts as Nothing and is filled in on the first asynchronous call.
        ''' </summary>
        Private getInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion callback for doReceiveSMSAsync, created the same lazy way.
        ''' </summary>
        Private doReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion callback for getDeliveryAsync, created the same lazy way.
        ''' </summary>
        Private getDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the default credentials the constructor switched on for a local
        ''' address are in force; any explicit set makes it True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so the server can change without a
            ' rebuild.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_sms1000_smspro
            ' The check counts as local only for host localhost (compared case-insensitively) on a
            ' port of 1024 or higher. For example, port 8080 on localhost qualifies, but localhost
            ' on the default port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' also sets the flag to True. That is why the flag has to be reset on the next
                ' line, and the order of these two lines must stay as it is.
                Me.UseDefaultCredentials = true
                ' Leaving the flag False marks these credentials as the constructor's choice, not
                ' the caller's. The Url setter may then drop them if the endpoint later moves off
                ' the local machine.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, the flag is True from the start, so later Url changes
                ' never touch the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also withdraw the default
        ''' credentials that the constructor switched on for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old address here, so this test compares old and new.
                ' It must run before the assignment below. Example: old localhost:8080, flag
                ' False, new remote host gives all three tests true, so the credentials are
                ' dropped.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase, not Me. Going through the shadowed property would set
                    ' the flag to True and make the caller look like it had chosen this value.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored whether or not the credentials were changed. Switching
                ' from one local address to another, or setting it after any explicit credential
                ' choice, leaves UseDefaultCredentials as it was.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, is recorded as
        ''' explicit. From then on, the Url setter no longer overrides the caller's choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event doSendSMSCompleted As doSendSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event getInfoCompleted As getInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event doReceiveSMSCompleted As doReceiveSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event getDeliveryCompleted As getDeliveryCompletedEventHandler
        
        ''' <summary>
        ''' Returns the service's reply text; the id of the sent message follows its first "&gt;".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doSendSMS", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean) As String
            ' Invoke sends the eight values in this order as the wrapped request elements and
            ' blocks until the reply arrives. A SOAP fault or transport error surfaces as an
            ' exception, not as a return value.
            Dim results() As Object = Me.Invoke("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean)
            ' Passes Nothing as userState. CancelAsync identifies calls by that state, so a call
            ' started through this overload can only be cancelled by passing Nothing.
            Me.doSendSMSAsync(uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal uTopic As Boolean, ByVal uFlash As Boolean, ByVal userState As Object)
            ' The callback is created once and then cached in the field, shared by all doSendSMS
            ' asynchronous calls on this instance.
            If (Me.doSendSMSOperationCompleted Is Nothing) Then
                Me.doSendSMSOperationCompleted = AddressOf Me.OndoSendSMSOperationCompleted
            End If
            ' Returns at once. When the call finishes, fails or is cancelled, the base class calls
            ' OndoSendSMSOperationCompleted with an InvokeCompletedEventArgs that carries this
            ' userState back.
            Me.InvokeAsync("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, uTopic, uFlash}, Me.doSendSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OndoSendSMSOperationCompleted(ByVal arg As Object)
            ' doSendSMSCompletedEvent is the backing field that Visual Basic creates for the
            ' event. It is Nothing when no handler is attached, in which case the result is
            ' dropped without building event arguments.
            If (Not (Me.doSendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on together. The Result
                ' property reads Error and Cancelled again before it returns anything.
                RaiseEvent doSendSMSCompleted(Me, New doSendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uCredit and uInfo are output only: they are not sent, and come back at results(1) and
        ''' results(2) after the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/getInfo", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInfo(ByVal uUsername As String, ByVal uPassword As String, ByRef uCredit As Long, ByRef uInfo As String) As Boolean
            ' Only the username and password are sent, so the request has two parameters even
            ' though the method takes four.
            Dim results() As Object = Me.Invoke("getInfo", New Object() {uUsername, uPassword})
            ' If the reply carries no credit element, converting Nothing to Long gives 0, not an
            ' error.
            uCredit = CType(results(1),Long)
            ' Both ByRef arguments are written only after Invoke returns normally. If the call
            ' throws, the caller's variables keep their old values.
            uInfo = CType(results(2),String)
            ' results(0) is the service's Boolean reply. The two outputs above are filled in
            ' whatever it says, so the caller decides how to treat uCredit and uInfo when this is
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getInfoAsync(ByVal uUsername As String, ByVal uPassword As String)
            ' Short form with a Nothing userState, which CancelAsync(Nothing) matches.
            Me.getInfoAsync(uUsername, uPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getInfoAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            ' Lazy creation of the shared getInfo callback, as for doSendSMS.
            If (Me.getInfoOperationCompleted Is Nothing) Then
                Me.getInfoOperationCompleted = AddressOf Me.OngetInfoOperationCompleted
            End If
            ' Sends the same two values as the blocking getInfo. On success, uCredit and uInfo
            ' come back in the results array at positions 1 and 2.
            Me.InvokeAsync("getInfo", New Object() {uUsername, uPassword}, Me.getInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInfoOperationCompleted(ByVal arg As Object)
            ' Skips building the arguments when getInfoCompleted has no handler.
            If (Not (Me.getInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is passed on, so getInfoCompletedEventArgs can expose
                ' the return value and both outputs from it.
                RaiseEvent getInfoCompleted(Me, New getInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the messages received after uLastRowID as XML text (one item per message with
        ''' rowID, origAddr, destAddr, time and message).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/doReceiveSMS", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long) As String
            ' uLastRowID is sent as given. The caller has to keep the last rowID it has handled
            ' and pass it on the next call to move forward.
            Dim results() As Object = Me.Invoke("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID})
            ' The XML text is returned unparsed, so reading the items is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long)
            ' Short form with a Nothing userState.
            Me.doReceiveSMSAsync(uUsername, uPassword, uLastRowID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long, ByVal userState As Object)
            ' Lazy creation of the shared doReceiveSMS callback.
            If (Me.doReceiveSMSOperationCompleted Is Nothing) Then
                Me.doReceiveSMSOperationCompleted = AddressOf Me.OndoReceiveSMSOperationCompleted
            End If
            ' Sends the same three values as the blocking doReceiveSMS call.
            Me.InvokeAsync("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID}, Me.doReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReceiveSMSOperationCompleted(ByVal arg As Object)
            ' Skips the work when doReceiveSMSCompleted has no handler.
            If (Not (Me.doReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results so that Result can rethrow any error before returning the
                ' XML text.
                RaiseEvent doReceiveSMSCompleted(Me, New doReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://srv-pardis.sms1000.ir/getDelivery", RequestNamespace:="http://srv-pardis.sms1000.ir/", ResponseNamespace:="http://srv-pardis.sms1000.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDelivery(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            ' Only the username and the id list are sent. Unlike the other three operations, this
            ' request carries no password.
            Dim results() As Object = Me.Invoke("getDelivery", New Object() {uUsername, uReturnIDs})
            ' The reply text is passed through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String)
            ' Short form with a Nothing userState.
            Me.getDeliveryAsync(uUsername, uReturnIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            ' Lazy creation of the shared getDelivery callback.
            If (Me.getDeliveryOperationCompleted Is Nothing) Then
                Me.getDeliveryOperationCompleted = AddressOf Me.OngetDeliveryOperationCompleted
            End If
            ' Sends the same two values as the blocking getDelivery call.
            Me.InvokeAsync("getDelivery", New Object() {uUsername, uReturnIDs}, Me.getDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDeliveryOperationCompleted(ByVal arg As Object)
            ' Skips the work when getDeliveryCompleted has no handler.
            If (Not (Me.getDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for getDeliveryCompletedEventArgs, whose Result returns
                ' results(0) as text.
                RaiseEvent getDeliveryCompleted(Me, New getDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Hands the userState to the base class, which cancels the pending call started with
            ' the same state. Its Completed event, if handled, then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Used by both the constructor and the Url setter to decide whether default credentials
        ''' belong to the current endpoint.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Is compares references, so this test catches Nothing and the shared empty-string
            ' instance. Both count as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw. The exception is
            ' not caught here, so it reaches the constructor or Url setter that called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must hold: an address on a low port, or a host other than localhost,
            ' returns False on the next branch.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As doSendSMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw array from the completed call. Only index 0, the reply text, is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments. The array is kept as
        ''' given, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so handlers should check Error or
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Reading results only after the check above keeps a failed call from handing out
                ' a stale or missing reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return value at index 0 and the two outputs at 1 and 2, the same layout the
        ''' blocking getInfo reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, called only from OngetInfoOperationCompleted in this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each of the three properties below runs this same check, so any of them throws
                ' on a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' The service's Boolean reply, read the same way as the blocking getInfo return
                ' value.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property uCredit() As Long
            Get
                ' Performs the same failure or cancellation check before reading the credit value.
                Me.RaiseExceptionIfNecessary
                ' Index 1 matches the position the blocking getInfo copies into its uCredit
                ' argument.
                Return CType(Me.results(1),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property uInfo() As String
            Get
                ' Performs the same failure or cancellation check before reading the info text.
                Me.RaiseExceptionIfNecessary
                ' Index 2 matches the position the blocking getInfo copies into its uInfo
                ' argument.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As doReceiveSMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the doReceiveSMS reply. Only index 0, the XML text, is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, called only from OndoReceiveSMSOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before the XML text is handed out.
                Me.RaiseExceptionIfNecessary
                ' The XML text exactly as the service returned it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As getDeliveryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the getDelivery reply at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, called only from OngetDeliveryOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The same guard as the other Result properties: failure or cancellation throws
                ' here.
                Me.RaiseExceptionIfNecessary
                ' Returns the delivery reply text unchanged, as the blocking getDelivery does.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
