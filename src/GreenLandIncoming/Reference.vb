Option Strict Off
Option Explicit On


Namespace GreenLandIncoming
    
    ''' <summary>
    ''' Client for the panel's IncomingMessages service (IncomingMessagesSoap binding).
    ''' GetNewMessagesList returns the new messages of the given line number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IncomingMessagesSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class IncomingMessages
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused afterwards, so every later InvokeAsync
        ''' gets this same callback instance.
        ''' </summary>
        Private GetNewMessagesListOperationCompleted As System.Threading.SendOrPostCallback
        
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
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_GreenLandIncoming_IncomingMessages
            ' Url has been assigned by this point, so the check sees the configured endpoint. A
            ' localhost URL on port 8080 qualifies. One on the default port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowing UseDefaultCredentials setter just called sets this flag to True,
                ' so it has to be reset here. In the other order the flag would stay True, and the
                ' Url setter could never undo these default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as explicitly configured from the start, so later
                ' Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that leaving a local endpoint can withdraw the default
        ''' credentials that only the constructor switched on.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current URL is local, the credentials are still the
                ' constructor's, and the new URL is not local. Moving from localhost:8080 to a
                ' remote host turns default credentials off. A remote-to-remote change, or any
                ' change after a caller set UseDefaultCredentials, leaves them alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False; assigning through Me would
                    ' mark the credentials as explicitly chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks the credentials as the caller's choice
        ''' and so turns off the reset in the Url setter.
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
        Public Event GetNewMessagesListCompleted As GetNewMessagesListCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNewMessagesList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNewMessagesList(ByVal username As String, ByVal password As String, ByVal number As String) As Message()
            ' Invoke sends the three strings in this order as the SOAP arguments, with username
            ' and password inside the request body rather than through Credentials. Element 0 of
            ' the returned array holds the reply's return value.
            Dim results() As Object = Me.Invoke("GetNewMessagesList", New Object() {username, password, number})
            Return CType(results(0),Message())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNewMessagesListAsync(ByVal username As String, ByVal password As String, ByVal number As String)
            ' The user state passed on is Nothing, so the completed event's UserState is Nothing
            ' for calls made through this overload.
            Me.GetNewMessagesListAsync(username, password, number, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNewMessagesListAsync(ByVal username As String, ByVal password As String, ByVal number As String, ByVal userState As Object)
            If (Me.GetNewMessagesListOperationCompleted Is Nothing) Then
                Me.GetNewMessagesListOperationCompleted = AddressOf Me.OnGetNewMessagesListOperationCompleted
            End If
            ' Returns at once. The reply reaches OnGetNewMessagesListOperationCompleted through
            ' the synchronization context captured here, which is the UI thread for a forms
            ' caller.
            Me.InvokeAsync("GetNewMessagesList", New Object() {username, password, number}, Me.GetNewMessagesListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNewMessagesListOperationCompleted(ByVal arg As Object)
            ' GetNewMessagesListCompletedEvent is the event's hidden backing delegate. With no
            ' handler attached, the result and any error are dropped without notice.
            If (Not (Me.GetNewMessagesListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to the typed args, so
                ' handlers read a Message array instead of an Object array.
                RaiseEvent GetNewMessagesListCompleted(Me, New GetNewMessagesListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState must be the same object given to GetNewMessagesListAsync; calls started
            ' with the three-argument overload carry Nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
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
    ''' One received message: Sender is the mobile it came from, Receiver the line it reached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Message
        
        ''' <summary>
        ''' XmlSerializer fills these fields through the public properties. An element absent from
        ''' the reply leaves its field at the type default: 0, Nothing, or Date's default value.
        ''' </summary>
        Private iDField As Long
        
        Private senderField As String
        
        Private receiverField As String
        
        Private bodyField As String
        
        Private sendDateField As Date
        
        '''<remarks/>
        Public Property ID() As Long
            Get
                Return Me.iDField
            End Get
            Set
                Me.iDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Receiver() As String
            Get
                Return Me.receiverField
            End Get
            Set
                Me.receiverField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SendDate() As Date
            Get
                Return Me.sendDateField
            End Get
            Set
                Me.sendDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetNewMessagesListCompletedEventHandler(ByVal sender As Object, ByVal e As GetNewMessagesListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNewMessagesListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw Object array from the invoke; Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates it. The exception and cancelled flag go to
        ''' the base class, which Result consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Message()
            Get
                ' Throws before any cast if the call failed or was cancelled: the error comes
                ' wrapped in a TargetInvocationException, and cancellation raises
                ' InvalidOperationException. Check e.Error and e.Cancelled first to avoid either.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Message())
            End Get
        End Property
    End Class
    
End Namespace
