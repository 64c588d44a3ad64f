Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.sornasms.messagingws
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="SendSMSSoap", [Namespace]:="MessagingWS"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSMS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private GetSystemCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SingleSMSEngineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MultiSMSEngineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_com_sornasms_messagingws_SendSMS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetSystemCreditCompleted As GetSystemCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event SingleSMSEngineCompleted As SingleSMSEngineCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiSMSEngineCompleted As MultiSMSEngineCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("MessagingWS/GetSystemCredit", RequestNamespace:="MessagingWS", ResponseNamespace:="MessagingWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemCredit(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String) As Long
            Dim results() As Object = Me.Invoke("GetSystemCredit", New Object() {PortalCode, UserName, PassWord})
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSystemCreditAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String)
            Me.GetSystemCreditAsync(PortalCode, UserName, PassWord, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSystemCreditAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal userState As Object)
            If (Me.GetSystemCreditOperationCompleted Is Nothing) Then
                Me.GetSystemCreditOperationCompleted = AddressOf Me.OnGetSystemCreditOperationCompleted
            End If
            Me.InvokeAsync("GetSystemCredit", New Object() {PortalCode, UserName, PassWord}, Me.GetSystemCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSystemCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSystemCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSystemCreditCompleted(Me, New GetSystemCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("MessagingWS/SingleSMSEngine", RequestNamespace:="MessagingWS", ResponseNamespace:="MessagingWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SingleSMSEngine(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer) As Long
            Dim results() As Object = Me.Invoke("SingleSMSEngine", New Object() {PortalCode, UserName, PassWord, Mobile, Message, FlashSMS, ServerType})
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SingleSMSEngineAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer)
            Me.SingleSMSEngineAsync(PortalCode, UserName, PassWord, Mobile, Message, FlashSMS, ServerType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SingleSMSEngineAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer, ByVal userState As Object)
            If (Me.SingleSMSEngineOperationCompleted Is Nothing) Then
                Me.SingleSMSEngineOperationCompleted = AddressOf Me.OnSingleSMSEngineOperationCompleted
            End If
            Me.InvokeAsync("SingleSMSEngine", New Object() {PortalCode, UserName, PassWord, Mobile, Message, FlashSMS, ServerType}, Me.SingleSMSEngineOperationCompleted, userState)
        End Sub
        
        Private Sub OnSingleSMSEngineOperationCompleted(ByVal arg As Object)
            If (Not (Me.SingleSMSEngineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SingleSMSEngineCompleted(Me, New SingleSMSEngineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("MessagingWS/MultiSMSEngine", RequestNamespace:="MessagingWS", ResponseNamespace:="MessagingWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiSMSEngine(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer) As Long()
            Dim results() As Object = Me.Invoke("MultiSMSEngine", New Object() {PortalCode, UserName, PassWord, Mobiles, Messages, FlashSMS, ServerType})
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiSMSEngineAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer)
            Me.MultiSMSEngineAsync(PortalCode, UserName, PassWord, Mobiles, Messages, FlashSMS, ServerType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiSMSEngineAsync(ByVal PortalCode As Integer, ByVal UserName As String, ByVal PassWord As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSMS As Boolean, ByVal ServerType As Integer, ByVal userState As Object)
            If (Me.MultiSMSEngineOperationCompleted Is Nothing) Then
                Me.MultiSMSEngineOperationCompleted = AddressOf Me.OnMultiSMSEngineOperationCompleted
            End If
            Me.InvokeAsync("MultiSMSEngine", New Object() {PortalCode, UserName, PassWord, Mobiles, Messages, FlashSMS, ServerType}, Me.MultiSMSEngineOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiSMSEngineOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiSMSEngineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiSMSEngineCompleted(Me, New MultiSMSEngineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSystemCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetSystemCreditCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSystemCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SingleSMSEngineCompletedEventHandler(ByVal sender As Object, ByVal e As SingleSMSEngineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SingleSMSEngineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub MultiSMSEngineCompletedEventHandler(ByVal sender As Object, ByVal e As MultiSMSEngineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MultiSMSEngineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
End Namespace
