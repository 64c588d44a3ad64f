Option Strict Off
Option Explicit On


Namespace GreenLand
    
    ''' <summary>
    ''' Client for the panel's Send service (SendSoap binding). Each operation has a blocking
    ''' method and two Async overloads that report through the matching Completed event; the
    ''' completed-event argument classes are in Reference.vb.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Send
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the default credentials the constructor switched on for a local
        ''' address are in force; any explicit set makes it True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Runs the base client setup before anything else. The Url assignment below then goes
            ' through the shadowed Url property, so its credential check already applies during
            ' construction.
            MyBase.New
            ' The endpoint comes from application settings, so the server can change without a
            ' rebuild.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_GreenLand_Send
            ' This is true only for a localhost address on a port of 1024 or above. For example,
            ' localhost on port 8080 takes this branch and gets default credentials. Plain
            ' localhost on port 80 does not, because Uri.Port reports the scheme's default port of
            ' 80.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as explicit from the start. The Url setter therefore
                ' never changes UseDefaultCredentials for a client that began on a remote address.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only hides the base member. Code holding this object through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference sets the base Url directly and
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the current address is local, default credentials are
                ' still the constructor's automatic choice, and the new address is not local.
                ' Example: constructed on localhost port 8080, then pointed at a remote host, so
                ' UseDefaultCredentials drops to False. It goes through MyBase, so the flag stays
                ' False. A later move back to localhost does not switch the credentials on again.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is assigned only after the check because the check reads the
                ' old address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any set through this property, even to the value already in force, marks the choice as
        ''' explicit. After that, the Url setter leaves the credentials alone. A set made through a
        ''' base-class reference does not mark it.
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
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessagesCompleted As GetMessagesCompletedEventHandler
        
        ''' <summary>
        ''' recId and status go out with whatever they hold and come back from the response:
        ''' results(1) is recId, results(2) status, after the return value at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer
            ' Invoke serializes the array in the order of the method's parameters, with recId and
            ' status going out as their current values. Index 0 of the results holds the return
            ' value, followed by the ByRef outputs in parameter order. A SOAP fault or transport
            ' failure comes out of Invoke as an exception, so recId and status stay unchanged in
            ' that case.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' CType passes a Nothing element through as Nothing. An element of another type raises
            ' InvalidCastException.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            ' The call goes out with a Nothing userState, so the completed event's UserState is
            ' Nothing. Handlers cannot tell overlapping SendSms calls apart by state.
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and kept in the field. Every
            ' later SendSmsAsync reuses it, and both overloads end up here.
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs through the event-based async pattern
            ' on the synchronization context that was current when the call started, for example
            ' the UI thread of a forms application. The recId and status arrays passed here are
            ' ByVal, so their values from the reply reach the caller only through the Results
            ' handed to the completed event args.
            Me.InvokeAsync("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendSmsCompletedEvent is the hidden field Visual Basic keeps for the SendSmsCompleted
        ''' event, and it is Nothing while no handler is attached. In that case the outcome of the
        ''' call is seen by no one, errors and cancellation included.
        ''' </summary>
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged from the
                ' protocol's completion arguments. No check on Error is made here.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            ' The request carries only the three parameters. There are no ByRef outputs, so only
            ' index 0 of the response is read.
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, password, isRead})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            ' Forwards with a Nothing userState, so GetInboxCountCompleted reports UserState as
            ' Nothing.
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            ' Created on the first GetInboxCountAsync call and reused by all later ones.
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' Returns at once. The result arrives only through GetInboxCountCompleted.
            Me.InvokeAsync("GetInboxCount", New Object() {username, password, isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            ' Without an attached handler the count, or any error, is not passed on.
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As MessagesBL()
            ' location, from, index and count go out exactly as given. No range or Nothing checks
            ' happen on this side, so their meaning and limits are whatever the service applies.
            Dim results() As Object = Me.Invoke("GetMessages", New Object() {username, password, location, from, index, count})
            ' If results(0) is Nothing, the cast yields Nothing rather than an empty array, so
            ' callers should check before iterating. Items arrive as MessagesBL because of the
            ' XmlInclude on BaseBL and on this client class.
            Return CType(results(0),MessagesBL())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            ' Forwards with a Nothing userState, so GetMessagesCompleted reports UserState as
            ' Nothing.
            Me.GetMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            ' Created on the first GetMessagesAsync call and reused by all later ones.
            If (Me.GetMessagesOperationCompleted Is Nothing) Then
                Me.GetMessagesOperationCompleted = AddressOf Me.OnGetMessagesOperationCompleted
            End If
            ' Returns at once. The message array arrives only through GetMessagesCompleted.
            Me.InvokeAsync("GetMessages", New Object() {username, password, location, from, index, count}, Me.GetMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessagesOperationCompleted(ByVal arg As Object)
            ' Without an attached handler the message list, or any error, is not passed on.
            If (Not (Me.GetMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesCompleted(Me, New GetMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call that was started with the same userState. Its
            ' completed event then reports Cancelled rather than results.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Is compares references, so this catches Nothing and the String.Empty instance itself
            ' before a Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' The exception passes out of the constructor or the Url setter, whichever called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port gives the scheme's default port when none is written, 80 for http and 443
            ' for https. Such addresses never pass the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' One message of a box (inbox, outbox ...), as getMessages lists them. Sender and Body are
    ''' what the callers read; the remaining members come along with every item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MessagesBL
        Inherits BaseBL
        
        ''' <summary>
        ''' XmlSerializer reads and writes these values through the public properties below, each
        ''' mapped to an element of the same name in the service namespace. An element missing from
        ''' the response leaves its field at the type default: 0, False, Nothing for strings, and
        ''' Date.MinValue for SendDate.
        ''' </summary>
        Private msgIDField As Long
        
        Private userIDField As Integer
        
        Private linkIDField As Integer
        
        Private numberIDField As Integer
        
        Private tariffField As Double
        
        Private msgTypeField As Byte
        
        Private bodyField As String
        
        Private udhField As String
        
        Private sendDateField As Date
        
        Private senderField As String
        
        Private receiverField As String
        
        Private firstLocationField As Integer
        
        Private currentLocationField As Integer
        
        Private partsField As Integer
        
        Private isFlashField As Boolean
        
        Private isReadField As Boolean
        
        Private isUnicodeField As Boolean
        
        Private creditField As Double
        
        Private moduleField As Integer
        
        Private recCountField As Integer
        
        Private recFailedField As Integer
        
        Private recSuccessField As Integer
        
        Private isMoneyBackField As Boolean
        
        Private userStepedMasterField As Integer
        
        Private userMasterField As Integer
        
        Private moneyBackCountField As Integer
        
        Private moneyBackLevelField As Integer
        
        '''<remarks/>
        Public Property MsgID() As Long
            Get
                Return Me.msgIDField
            End Get
            Set
                Me.msgIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LinkID() As Integer
            Get
                Return Me.linkIDField
            End Get
            Set
                Me.linkIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberID() As Integer
            Get
                Return Me.numberIDField
            End Get
            Set
                Me.numberIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tariff() As Double
            Get
                Return Me.tariffField
            End Get
            Set
                Me.tariffField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MsgType() As Byte
            Get
                Return Me.msgTypeField
            End Get
            Set
                Me.msgTypeField = value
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
        Public Property Udh() As String
            Get
                Return Me.udhField
            End Get
            Set
                Me.udhField = value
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
        Public Property FirstLocation() As Integer
            Get
                Return Me.firstLocationField
            End Get
            Set
                Me.firstLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CurrentLocation() As Integer
            Get
                Return Me.currentLocationField
            End Get
            Set
                Me.currentLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Parts() As Integer
            Get
                Return Me.partsField
            End Get
            Set
                Me.partsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsFlash() As Boolean
            Get
                Return Me.isFlashField
            End Get
            Set
                Me.isFlashField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsRead() As Boolean
            Get
                Return Me.isReadField
            End Get
            Set
                Me.isReadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsUnicode() As Boolean
            Get
                Return Me.isUnicodeField
            End Get
            Set
                Me.isUnicodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Credit() As Double
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Module]() As Integer
            Get
                ' Module is a Visual Basic keyword, which is why the property name is bracketed.
                ' The serialized element is still named Module.
                Return Me.moduleField
            End Get
            Set
                Me.moduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecCount() As Integer
            Get
                Return Me.recCountField
            End Get
            Set
                Me.recCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecFailed() As Integer
            Get
                Return Me.recFailedField
            End Get
            Set
                Me.recFailedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecSuccess() As Integer
            Get
                Return Me.recSuccessField
            End Get
            Set
                Me.recSuccessField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsMoneyBack() As Boolean
            Get
                Return Me.isMoneyBackField
            End Get
            Set
                Me.isMoneyBackField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserStepedMaster() As Integer
            Get
                Return Me.userStepedMasterField
            End Get
            Set
                Me.userStepedMasterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserMaster() As Integer
            Get
                Return Me.userMasterField
            End Get
            Set
                Me.userMasterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MoneyBackCount() As Integer
            Get
                Return Me.moneyBackCountField
            End Get
            Set
                Me.moneyBackCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MoneyBackLevel() As Integer
            Get
                Return Me.moneyBackLevelField
            End Get
            Set
                Me.moneyBackLevelField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base of MessagesBL. The XmlInclude lets a MessagesBL stand wherever a BaseBL is declared.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(MessagesBL)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BaseBL
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesCompletedEventArgs)
    
End Namespace
