' Client proxy for a SOAP messaging service with four document/literal operations: sending one
' text to a list of mobile numbers, querying the status of one or several message IDs, and reading
' remaining credit. BoxService exposes each operation as a blocking method that calls Invoke and
' casts the first result, and as an Async pair that calls InvokeAsync with a lazily cached
' callback. That callback wraps the InvokeCompletedEventArgs into the matching typed arguments
' class below and raises the operation's Completed event. The endpoint comes from application
' settings, and the shadowed Url and UseDefaultCredentials properties share a flag that decides
' whether moving away from a localhost endpoint turns default credentials off.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.afe.www
    
    
    ''' <summary>
    ''' All calls post to the endpoint in Url under the SOAP binding named here; each operation's
    ''' SOAPAction and wrapper element namespace come from its SoapDocumentMethod attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BoxServiceSoap", [Namespace]:="http://www.afe.ir/")>  _
    Public Class BoxService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates, one per operation, are created on the first async call of that
        ''' operation and reused for every later one.
        ''' </summary>
        Private SendMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessagesStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRemainingCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself enabled default credentials for a localhost
        ''' endpoint; any assignment through UseDefaultCredentials sets it to True, and nothing sets
        ''' it back.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter, so the credential check there runs against
            ' the base URL as it stood before this assignment.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_afe_www_BoxService
            ' A localhost endpoint on port 1024 or above gets the current Windows credentials
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above: that assignment goes through the shadowed setter,
                ' which marks the flag True, so it is reset here to record that the constructor
                ' made the choice.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as explicit, so later Url changes never touch
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when leaving an automatically credentialed
                ' localhost endpoint for a non-local one. Example: built with a localhost URL on
                ' port 8080, the flag is False; assigning a remote URL then sets
                ' UseDefaultCredentials to False. Had the caller set UseDefaultCredentials first,
                ' the flag would be True and the value would stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False.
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
                ' Any assignment, even of the value already held, marks the setting explicit.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendMessageCompleted As SendMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessagesStatusCompleted As GetMessagesStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRemainingCreditCompleted As GetRemainingCreditCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.afe.ir/SendMessage", RequestNamespace:="http://www.afe.ir/", ResponseNamespace:="http://www.afe.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessage(ByVal Username As String, ByVal Password As String, ByVal Number As String, ByVal Mobile() As String, ByVal Message As String, ByVal Type As String) As String()
            ' Arguments are serialized in this order as children of the SendMessage wrapper
            ' element; a SOAP fault from the server surfaces as a SoapException thrown from
            ' Invoke.
            Dim results() As Object = Me.Invoke("SendMessage", New Object() {Username, Password, Number, Mobile, Message, Type})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendMessageAsync(ByVal Username As String, ByVal Password As String, ByVal Number As String, ByVal Mobile() As String, ByVal Message As String, ByVal Type As String)
            ' The completion event then reports Nothing as UserState.
            Me.SendMessageAsync(Username, Password, Number, Mobile, Message, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendMessageAsync(ByVal Username As String, ByVal Password As String, ByVal Number As String, ByVal Mobile() As String, ByVal Message As String, ByVal Type As String, ByVal userState As Object)
            ' Created once per proxy, so every SendMessageAsync call shares one delegate instance.
            If (Me.SendMessageOperationCompleted Is Nothing) Then
                Me.SendMessageOperationCompleted = AddressOf Me.OnSendMessageOperationCompleted
            End If
            ' Returns at once; the base class runs the request and later calls
            ' OnSendMessageOperationCompleted through the SynchronizationContext captured here, so
            ' in a UI application the event fires on the thread that started the call.
            Me.InvokeAsync("SendMessage", New Object() {Username, Password, Number, Mobile, Message, Type}, Me.SendMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class; its Results, Error,
        ''' Cancelled and UserState are passed into the typed arguments.
        ''' </summary>
        Private Sub OnSendMessageOperationCompleted(ByVal arg As Object)
            ' SendMessageCompletedEvent is the hidden delegate field VB generates for the event;
            ' with no handler attached, the outcome, including any error, is dropped.
            If (Not (Me.SendMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMessageCompleted(Me, New SendMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.afe.ir/GetMessageStatus", RequestNamespace:="http://www.afe.ir/", ResponseNamespace:="http://www.afe.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal Username As String, ByVal Password As String, ByVal SmsID As String) As String
            ' Single ID in, single status string out; the same Invoke pattern as SendMessage with
            ' three wrapped arguments.
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {Username, Password, SmsID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal Username As String, ByVal Password As String, ByVal SmsID As String)
            Me.GetMessageStatusAsync(Username, Password, SmsID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal Username As String, ByVal Password As String, ByVal SmsID As String, ByVal userState As Object)
            If (Me.GetMessageStatusOperationCompleted Is Nothing) Then
                Me.GetMessageStatusOperationCompleted = AddressOf Me.OnGetMessageStatusOperationCompleted
            End If
            ' userState is handed back unchanged in the completion arguments' UserState, letting
            ' handlers match overlapping requests.
            Me.InvokeAsync("GetMessageStatus", New Object() {Username, Password, SmsID}, Me.GetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.afe.ir/GetMessagesStatus", RequestNamespace:="http://www.afe.ir/", ResponseNamespace:="http://www.afe.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesStatus(ByVal Username As String, ByVal Password As String, ByVal SmsID() As String) As String()
            ' Takes an array of IDs and returns an array of statuses; how the two line up is
            ' decided by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("GetMessagesStatus", New Object() {Username, Password, SmsID})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessagesStatusAsync(ByVal Username As String, ByVal Password As String, ByVal SmsID() As String)
            Me.GetMessagesStatusAsync(Username, Password, SmsID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessagesStatusAsync(ByVal Username As String, ByVal Password As String, ByVal SmsID() As String, ByVal userState As Object)
            If (Me.GetMessagesStatusOperationCompleted Is Nothing) Then
                Me.GetMessagesStatusOperationCompleted = AddressOf Me.OnGetMessagesStatusOperationCompleted
            End If
            ' Uses its own cached delegate, so completions of this operation never reach the
            ' single-status event.
            Me.InvokeAsync("GetMessagesStatus", New Object() {Username, Password, SmsID}, Me.GetMessagesStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessagesStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesStatusCompleted(Me, New GetMessagesStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.afe.ir/GetRemainingCredit", RequestNamespace:="http://www.afe.ir/", ResponseNamespace:="http://www.afe.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemainingCredit(ByVal Username As String, ByVal Password As String) As String
            ' Credit is returned as the service's string, with no numeric parsing here.
            Dim results() As Object = Me.Invoke("GetRemainingCredit", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemainingCreditAsync(ByVal Username As String, ByVal Password As String)
            Me.GetRemainingCreditAsync(Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemainingCreditAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetRemainingCreditOperationCompleted Is Nothing) Then
                Me.GetRemainingCreditOperationCompleted = AddressOf Me.OnGetRemainingCreditOperationCompleted
            End If
            ' Only two arguments go in the wrapper; the completion event receives the same string
            ' Result as the blocking call.
            Me.InvokeAsync("GetRemainingCredit", New Object() {Username, Password}, Me.GetRemainingCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRemainingCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRemainingCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRemainingCreditCompleted(Me, New GetRemainingCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which identifies the pending call by the userState given
            ' to the Async method.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is screened out before building a Uri; a non-empty string that is not an
            ' absolute URI makes New Uri throw UriFormatException.
            If ((Not (url) Is Nothing)  _
                        AndAlso (Not (url) Is String.Empty)) Then
                Dim wsUri As System.Uri = New System.Uri(url)
                If ((wsUri.Port >= 1024)  _
                            AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                    Return true
                End If
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the deserialized SendMessage response; the string array at index 0 is the only
        ''' value used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Rethrows the call's error, or InvalidOperationException if it was cancelled,
                ' before any cast, so handlers reach the value only for a completed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing status comes back as Nothing; any other non-string element makes the
                ' cast throw.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessagesStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the status array object itself, in the order the service sent it.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRemainingCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same failure check as the other results; the credit string is returned as
                ' received.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
