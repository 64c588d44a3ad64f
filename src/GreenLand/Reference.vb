' Defines the client side of a SOAP inbox service. Four AsyncCompletedEventArgs subclasses unpack
' a raw results array into typed values. An InboxService proxy sends each operation as a wrapped
' document-literal request carrying Username, Password and the other arguments, and
' MessageReceived is the class XmlSerializer fills from responses. Each operation has a blocking
' form that calls Invoke and casts element 0, and an Async pair that calls InvokeAsync with a
' lazily created callback, which later raises the matching Completed event. Url and
' UseDefaultCredentials share the useDefaultCredentialsSetExplicitly flag, so credentials switched
' on automatically for a localhost endpoint are switched off again when the endpoint moves
' elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace GreenLand
    
    ''' <summary>
    ''' Wraps the raw response array of an asynchronous call whose single Integer answer is read
    ''' through Result; the base class holds the error, the cancelled flag and the caller's
    ''' userState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response values in the order the call returned them; only index 0 is read here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores the error, cancelled flag and userState that
            ' RaiseExceptionIfNecessary and UserState later read.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference, not copied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' This must come first: on a failed call it throws TargetInvocationException
                ' wrapping the error, and on a cancelled call it throws InvalidOperationException,
                ' so an empty or missing results array is never indexed in those cases.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType unboxes the Object; a Nothing element yields 0
                ' here rather than an error.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern as the Integer wrapper above, but the single value at index 0 is an array
        ''' of MessagesBL.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' A reference cast of the array: Nothing passes through as Nothing, and an element
                ' of another type throws InvalidCastException.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ScheduleSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same shape as the first wrapper: one Integer at index 0, guarded by
        ''' RaiseExceptionIfNecessary.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Here the array carries three values: index 0 is the Integer return value, and 1 and 2
        ''' hold a Long array and a Byte array, in the order the SOAP response returned them after
        ''' the return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property recId() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Each accessor runs RaiseExceptionIfNecessary again, so reading recId after a
                ' failed or cancelled call throws just as Result does.
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast returns the same array instance held in results, so changes a caller
                ' makes to it are seen by later reads of status.
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
End Namespace

Namespace ir.afe.Inbox
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding and XML namespace shared by every operation below;
    ''' each SoapDocumentMethod attribute builds its SOAPAction from that namespace plus the
    ''' operation name and requests wrapped literal encoding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InboxServiceSoap", [Namespace]:="http://www.AsreFaraErtebat.com/")>  _
    Public Class InboxService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation. It is created on the first async call of that
        ''' operation, then reused, and points at the matching On...OperationCompleted handler.
        ''' </summary>
        Private GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNextOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPeriorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFirstOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLastOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetForwardUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor saw a non-local URL; the Url setter only turns default credentials back off
        ''' while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings; assigning through Me.Url runs the
            ' shadowed setter below.
            Me.Url = Global.SMS_SERVICE.My.MySettings.Default.SMS_SERVICE_ir_afe_Inbox_InboxService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag to True, so the next
                ' line must reset it to False to mark the choice as automatic; swapping the two
                ' lines would stop the Url setter from ever undoing it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL marks the setting as explicit, so later Url changes
                ' leave UseDefaultCredentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code holding this object as SoapHttpClientProtocol calls the
        ''' base Url directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before it is replaced. Example: constructed with a
                ' localhost URL on port 8080, credentials are True and the flag False; setting Url
                ' to another host finds the old URL local, the flag False and the new URL
                ' non-local, so credentials go back to False. Setting it to localhost on port 9090
                ' instead keeps them True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False and the change still counts
                    ' as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so only assignments made through this class type record the explicit
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice explicit; from then
                ' on the Url setter never changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetCompleted As GetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNextCompleted As GetNextCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPeriorCompleted As GetPeriorCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFirstCompleted As GetFirstCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLastCompleted As GetLastCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCountCompleted As GetCountCompletedEventHandler
        
        '''<remarks/>
        Public Event ListCompleted As ListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetForwardUrlCompleted As GetForwardUrlCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/Get", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [Get](ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As MessageReceived
            ' Invoke serializes the arguments by position as children of the wrapped request
            ' element, blocks until the response arrives, and returns the response values with the
            ' return value first; a SOAP fault surfaces as a SoapException. Username and Password
            ' travel in the request body alongside ID.
            Dim results() As Object = Me.Invoke("Get", New Object() {Username, Password, ID})
            Return CType(results(0),MessageReceived)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer)
            ' The short overload passes Nothing as userState, so the Completed event's UserState
            ' will be Nothing.
            Me.GetAsync(Username, Password, ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal userState As Object)
            ' The delegate is built once per instance and cached, so repeated calls reuse one
            ' callback.
            If (Me.GetOperationCompleted Is Nothing) Then
                Me.GetOperationCompleted = AddressOf Me.OnGetOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the callback is posted
            ' through the synchronization context captured at this call, which in a UI application
            ' is the thread that started it.
            Me.InvokeAsync("Get", New Object() {Username, Password, ID}, Me.GetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOperationCompleted(ByVal arg As Object)
            ' GetCompletedEvent is the hidden backing delegate Visual Basic creates for the
            ' GetCompleted event; with no subscribers, the result and any error are dropped and no
            ' args object is built.
            If (Not (Me.GetCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands the callback an InvokeCompletedEventArgs; its Results array
                ' becomes the raw array the typed args class indexes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompleted(Me, New GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetNext", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNext(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer) As MessageReceived
            ' Same request shape as Get, with [To] placed before ID. The array order must match
            ' the parameter order because Invoke maps values to parameters by position.
            Dim results() As Object = Me.Invoke("GetNext", New Object() {Username, Password, [To], ID})
            Return CType(results(0),MessageReceived)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNextAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer)
            Me.GetNextAsync(Username, Password, [To], ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNextAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal userState As Object)
            If (Me.GetNextOperationCompleted Is Nothing) Then
                Me.GetNextOperationCompleted = AddressOf Me.OnGetNextOperationCompleted
            End If
            Me.InvokeAsync("GetNext", New Object() {Username, Password, [To], ID}, Me.GetNextOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNextCompleted(Me, New GetNextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetPerior", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPerior(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer) As MessageReceived
            ' Differs from GetNext only in the operation name sent.
            Dim results() As Object = Me.Invoke("GetPerior", New Object() {Username, Password, [To], ID})
            Return CType(results(0),MessageReceived)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeriorAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer)
            Me.GetPeriorAsync(Username, Password, [To], ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeriorAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal userState As Object)
            If (Me.GetPeriorOperationCompleted Is Nothing) Then
                Me.GetPeriorOperationCompleted = AddressOf Me.OnGetPeriorOperationCompleted
            End If
            Me.InvokeAsync("GetPerior", New Object() {Username, Password, [To], ID}, Me.GetPeriorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPeriorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPeriorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPeriorCompleted(Me, New GetPeriorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetFirst", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFirst(ByVal Username As String, ByVal Password As String, ByVal [To] As String) As MessageReceived
            ' No ID here, so the request carries three arguments.
            Dim results() As Object = Me.Invoke("GetFirst", New Object() {Username, Password, [To]})
            Return CType(results(0),MessageReceived)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFirstAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String)
            Me.GetFirstAsync(Username, Password, [To], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFirstAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal userState As Object)
            If (Me.GetFirstOperationCompleted Is Nothing) Then
                Me.GetFirstOperationCompleted = AddressOf Me.OnGetFirstOperationCompleted
            End If
            Me.InvokeAsync("GetFirst", New Object() {Username, Password, [To]}, Me.GetFirstOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFirstOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFirstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFirstCompleted(Me, New GetFirstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetLast", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLast(ByVal Username As String, ByVal Password As String, ByVal [To] As String) As MessageReceived
            ' Same three-argument shape as GetFirst under a different operation name.
            Dim results() As Object = Me.Invoke("GetLast", New Object() {Username, Password, [To]})
            Return CType(results(0),MessageReceived)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLastAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String)
            Me.GetLastAsync(Username, Password, [To], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLastAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal userState As Object)
            If (Me.GetLastOperationCompleted Is Nothing) Then
                Me.GetLastOperationCompleted = AddressOf Me.OnGetLastOperationCompleted
            End If
            Me.InvokeAsync("GetLast", New Object() {Username, Password, [To]}, Me.GetLastOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLastOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLastCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLastCompleted(Me, New GetLastCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetCount", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCount(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetCount", New Object() {Username, Password, [To], ID})
            ' Under Option Strict Off, a Nothing response value unboxes to 0, which can't be told
            ' apart from a real zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer)
            Me.GetCountAsync(Username, Password, [To], ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal userState As Object)
            If (Me.GetCountOperationCompleted Is Nothing) Then
                Me.GetCountOperationCompleted = AddressOf Me.OnGetCountOperationCompleted
            End If
            Me.InvokeAsync("GetCount", New Object() {Username, Password, [To], ID}, Me.GetCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountCompleted(Me, New GetCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/List", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function List(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal Count As Integer) As MessageReceived()
            ' Count is sent as a plain argument; nothing here checks the length of the returned
            ' array against it.
            Dim results() As Object = Me.Invoke("List", New Object() {Username, Password, [To], ID, Count})
            ' A reference cast of the deserialized array, not a copy.
            Return CType(results(0),MessageReceived())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal Count As Integer)
            Me.ListAsync(Username, Password, [To], ID, Count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal ID As Integer, ByVal Count As Integer, ByVal userState As Object)
            If (Me.ListOperationCompleted Is Nothing) Then
                Me.ListOperationCompleted = AddressOf Me.OnListOperationCompleted
            End If
            Me.InvokeAsync("List", New Object() {Username, Password, [To], ID, Count}, Me.ListOperationCompleted, userState)
        End Sub
        
        Private Sub OnListOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListCompleted(Me, New ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.AsreFaraErtebat.com/GetForwardUrl", RequestNamespace:="http://www.AsreFaraErtebat.com/", ResponseNamespace:="http://www.AsreFaraErtebat.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetForwardUrl(ByVal Username As String, ByVal Password As String, ByVal [To] As String) As String
            Dim results() As Object = Me.Invoke("GetForwardUrl", New Object() {Username, Password, [To]})
            ' CType to String passes a Nothing response value through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetForwardUrlAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String)
            Me.GetForwardUrlAsync(Username, Password, [To], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetForwardUrlAsync(ByVal Username As String, ByVal Password As String, ByVal [To] As String, ByVal userState As Object)
            If (Me.GetForwardUrlOperationCompleted Is Nothing) Then
                Me.GetForwardUrlOperationCompleted = AddressOf Me.OnGetForwardUrlOperationCompleted
            End If
            Me.InvokeAsync("GetForwardUrl", New Object() {Username, Password, [To]}, Me.GetForwardUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetForwardUrlOperationCompleted(ByVal arg As Object)
            ' Same dispatch as the other handlers: nothing is raised unless GetForwardUrlCompleted
            ' has a subscriber.
            If (Not (Me.GetForwardUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetForwardUrlCompleted(Me, New GetForwardUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' To single out a call, pass the same userState object given to its ...Async method.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any Uri parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, and that
            ' exception surfaces from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.AsreFaraErtebat.com/")>  _
    Public Class MessageReceived
        
        ''' <summary>
        ''' XmlSerializer builds instances with the parameterless constructor and fills these fields
        ''' through the public properties. Elements missing from the response leave the defaults: 0,
        ''' Nothing, False and Date.MinValue.
        ''' </summary>
        Private idField As Integer
        
        Private fromField As String
        
        Private toField As String
        
        ''' <summary>
        ''' XmlSerializer reads this from xs:dateTime text, and a malformed value fails
        ''' deserialization of the whole response.
        ''' </summary>
        Private dateField As Date
        
        Private bodyField As String
        
        ''' <summary>
        ''' Nothing here derives CharCount or IsUnicode from Body; both hold whatever the response
        ''' carried, so they can disagree with the text.
        ''' </summary>
        Private charCountField As Integer
        
        Private isUnicodeField As Boolean
        
        '''<remarks/>
        Public Property ID() As Integer
            Get
                ' The properties are plain pass-throughs with no validation, so any value in the
                ' response is accepted as is.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property From() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [To]() As String
            Get
                ' The brackets only escape the Visual Basic keyword; the serialized element is
                ' named To.
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Date]() As Date
            Get
                ' The brackets escape the keyword here as well; the serialized element is named
                ' Date.
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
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
        Public Property CharCount() As Integer
            Get
                Return Me.charCountField
            End Get
            Set
                Me.charCountField = value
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
    End Class
    
End Namespace
