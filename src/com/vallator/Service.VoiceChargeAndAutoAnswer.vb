Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Event SendmailCompleted As SendmailCompletedEventHandler
        
        Public Event DivertsmsCompleted As DivertsmsCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is one element named after the operation in
        ''' the given request namespace, with one child element per parameter named after the
        ''' parameter itself, so renaming a parameter here changes the XML the server receives. The
        ''' first argument is sent as the SOAPAction header value and must match what the service
        ''' advertises for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/autosmstoemail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autosmstoemail(ByVal nAccountusesid As Integer) As Boolean
            ' Invoke matches the array to this method's parameters by position, so the array must
            ' list the arguments in exactly the declared order; the call blocks the current thread
            ' until the response is parsed, and a SOAP fault from the server surfaces as a
            ' SoapException thrown here.
            Dim results() As Object = Me.Invoke("autosmstoemail", New Object() {nAccountusesid})
            ' Element 0 of the returned array holds the operation's return value; any out or ByRef
            ' values would follow it, and this operation has none. Option Strict Off lets the
            ' CType conversion run at run time.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload: passes Nothing as userState, so the completion event cannot tell
        ''' overlapping calls made this way apart.
        ''' </summary>
        Public Overloads Sub autosmstoemailAsync(ByVal nAccountusesid As Integer)
            Me.autosmstoemailAsync(nAccountusesid, Nothing)
        End Sub
        
        Public Overloads Sub autosmstoemailAsync(ByVal nAccountusesid As Integer, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so every later
            ' call reuses the same instance instead of allocating a new delegate per request.
            If (Me.autosmstoemailOperationCompleted Is Nothing) Then
                Me.autosmstoemailOperationCompleted = AddressOf Me.OnautosmstoemailOperationCompleted
            End If
            ' Returns as soon as the request is started; the outcome arrives only through
            ' OnautosmstoemailOperationCompleted, and userState is carried unchanged into the
            ' event args so the subscriber can match the result to this call.
            Me.InvokeAsync("autosmstoemail", New Object() {nAccountusesid}, Me.autosmstoemailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the library's completion object as a plain Object; its concrete type is
        ''' InvokeCompletedEventArgs, which the cast below relies on.
        ''' </summary>
        Private Sub OnautosmstoemailOperationCompleted(ByVal arg As Object)
            ' autosmstoemailCompletedEvent is the backing delegate Visual Basic creates for the
            ' autosmstoemailCompleted event; when nobody has subscribed it is Nothing and the
            ' result, including any error, is silently dropped.
            If (Not (Me.autosmstoemailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args, so a
                ' subscriber reads the Boolean outcome and the failure information from a single
                ' object.
                RaiseEvent autosmstoemailCompleted(Me, New autosmstoemailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped document/literal binding as autosmstoemail; only the action, the wrapper
        ''' element name and the operation name differ, and these three must stay in step with each
        ''' other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Auto1to1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Auto1to1(ByVal nAccountusesid As Integer) As Boolean
            ' Single Integer argument, serialized as the nAccountusesid child element; the array
            ' length must equal the parameter count or the call cannot be serialized.
            Dim results() As Object = Me.Invoke("Auto1to1", New Object() {nAccountusesid})
            ' The server's Boolean reply is the sole element of the returned array.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub Auto1to1Async(ByVal nAccountusesid As Integer)
            Me.Auto1to1Async(nAccountusesid, Nothing)
        End Sub
        
        ''' <summary>
        ''' All Auto1to1Async calls share one completion delegate, so results are told apart only by
        ''' the userState each caller supplies.
        ''' </summary>
        Public Overloads Sub Auto1to1Async(ByVal nAccountusesid As Integer, ByVal userState As Object)
            ' Lazy creation of the shared callback, as for the other operations in this class.
            If (Me.Auto1to1OperationCompleted Is Nothing) Then
                Me.Auto1to1OperationCompleted = AddressOf Me.OnAuto1to1OperationCompleted
            End If
            ' The operation name string here is how the library finds the serialization metadata
            ' declared on Auto1to1, so it must match that method's name exactly.
            Me.InvokeAsync("Auto1to1", New Object() {nAccountusesid}, Me.Auto1to1OperationCompleted, userState)
        End Sub
        
        Private Sub OnAuto1to1OperationCompleted(ByVal arg As Object)
            ' Skips event creation entirely when no handler is attached to Auto1to1Completed.
            If (Not (Me.Auto1to1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results into Auto1to1CompletedEventArgs, which exposes the Boolean
                ' returned by the server.
                RaiseEvent Auto1to1Completed(Me, New Auto1to1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation: the wrapped response carries no return value, so nothing is read back
        ''' from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendHttpAutoAnswer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendHttpAutoAnswer(ByVal nAccountusesid As Integer, ByVal cpath As String)
            ' The returned array is ignored because there is nothing in it to read; the call still
            ' blocks until the reply arrives and still throws on a SOAP fault.
            Me.Invoke("SendHttpAutoAnswer", New Object() {nAccountusesid, cpath})
        End Sub
        
        ''' <summary>
        ''' Forwards both arguments in their declared order plus a Nothing userState.
        ''' </summary>
        Public Overloads Sub SendHttpAutoAnswerAsync(ByVal nAccountusesid As Integer, ByVal cpath As String)
            Me.SendHttpAutoAnswerAsync(nAccountusesid, cpath, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments go into the array in the same order as the blocking method's parameters,
        ''' first the Integer and then the path string.
        ''' </summary>
        Public Overloads Sub SendHttpAutoAnswerAsync(ByVal nAccountusesid As Integer, ByVal cpath As String, ByVal userState As Object)
            If (Me.SendHttpAutoAnswerOperationCompleted Is Nothing) Then
                Me.SendHttpAutoAnswerOperationCompleted = AddressOf Me.OnSendHttpAutoAnswerOperationCompleted
            End If
            ' Starts the request and returns immediately; success or failure is reported only
            ' through the completion event.
            Me.InvokeAsync("SendHttpAutoAnswer", New Object() {nAccountusesid, cpath}, Me.SendHttpAutoAnswerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for a void operation, so it has no result to unpack.
        ''' </summary>
        Private Sub OnSendHttpAutoAnswerOperationCompleted(ByVal arg As Object)
            ' No subscribers means the outcome is discarded, errors included.
            If (Not (Me.SendHttpAutoAnswerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because there is no return value, the plain AsyncCompletedEventArgs is used and
                ' carries only Error, Cancelled and UserState, not Results.
                RaiseEvent SendHttpAutoAnswerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments mixing String, Long and Integer; the Long is declared as a 64-bit integer
        ''' in the request, so it should not be narrowed to Integer without matching the server's
        ''' schema.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Deliver1Row", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Deliver1Row(ByVal cEncrypt As String, ByVal ntag As Long, ByVal status As Integer, ByVal nid As Integer, ByVal nreason As Integer) As String
            ' Each value is boxed into the Object array in declared order: cEncrypt, ntag, status,
            ' nid, nreason.
            Dim results() As Object = Me.Invoke("Deliver1Row", New Object() {cEncrypt, ntag, status, nid, nreason})
            ' The server replies with a String, read from element 0 of the results.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all five values unchanged, plus a Nothing userState.
        ''' </summary>
        Public Overloads Sub Deliver1RowAsync(ByVal cEncrypt As String, ByVal ntag As Long, ByVal status As Integer, ByVal nid As Integer, ByVal nreason As Integer)
            Me.Deliver1RowAsync(cEncrypt, ntag, status, nid, nreason, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument order in the array below must repeat the blocking method's parameter order,
        ''' since serialization is positional.
        ''' </summary>
        Public Overloads Sub Deliver1RowAsync(ByVal cEncrypt As String, ByVal ntag As Long, ByVal status As Integer, ByVal nid As Integer, ByVal nreason As Integer, ByVal userState As Object)
            If (Me.Deliver1RowOperationCompleted Is Nothing) Then
                Me.Deliver1RowOperationCompleted = AddressOf Me.OnDeliver1RowOperationCompleted
            End If
            ' Starts the request and returns at once; the String result is delivered later through
            ' Deliver1RowCompleted.
            Me.InvokeAsync("Deliver1Row", New Object() {cEncrypt, ntag, status, nid, nreason}, Me.Deliver1RowOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeliver1RowOperationCompleted(ByVal arg As Object)
            ' The backing delegate check keeps the handler from building event args that no
            ' subscriber would receive.
            If (Not (Me.Deliver1RowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Deliver1RowCompletedEventArgs receives the whole Results array, from which the
                ' String reply is taken.
                RaiseEvent Deliver1RowCompleted(Me, New Deliver1RowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three String parameters become the cUserName, cPassword and cConnection elements of the
        ''' request, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InitializeReceive", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InitializeReceive(ByVal cUserName As String, ByVal cPassword As String, ByVal cConnection As String) As Boolean
            ' Blocks until the server answers or the request fails, in which case the exception
            ' propagates to the caller.
            Dim results() As Object = Me.Invoke("InitializeReceive", New Object() {cUserName, cPassword, cConnection})
            ' Boolean reply read from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards the three strings together with a Nothing userState.
        ''' </summary>
        Public Overloads Sub InitializeReceiveAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cConnection As String)
            Me.InitializeReceiveAsync(cUserName, cPassword, cConnection, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full overload that every InitializeReceiveAsync call ends up in.
        ''' </summary>
        Public Overloads Sub InitializeReceiveAsync(ByVal cUserName As String, ByVal cPassword As String, ByVal cConnection As String, ByVal userState As Object)
            ' The callback is created on first use only and then reused.
            If (Me.InitializeReceiveOperationCompleted Is Nothing) Then
                Me.InitializeReceiveOperationCompleted = AddressOf Me.OnInitializeReceiveOperationCompleted
            End If
            ' The string arguments travel in the same order as in the blocking call.
            Me.InvokeAsync("InitializeReceive", New Object() {cUserName, cPassword, cConnection}, Me.InitializeReceiveOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeReceiveOperationCompleted(ByVal arg As Object)
            ' Results arriving with no subscriber are dropped.
            If (Not (Me.InitializeReceiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args give subscribers the Boolean reply along with the error, cancellation
                ' and state values.
                RaiseEvent InitializeReceiveCompleted(Me, New InitializeReceiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other account operations in this class, naccountusesid is a Long here, so it
        ''' is serialized as a 64-bit integer element; lSms follows as a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Arziabi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Arziabi(ByVal naccountusesid As Long, ByVal lSms As Boolean) As Boolean
            ' Order in the array is naccountusesid, then lSms.
            Dim results() As Object = Me.Invoke("Arziabi", New Object() {naccountusesid, lSms})
            ' Boolean reply taken from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ArziabiAsync(ByVal naccountusesid As Long, ByVal lSms As Boolean)
            Me.ArziabiAsync(naccountusesid, lSms, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares one lazily created completion delegate across all ArziabiAsync calls.
        ''' </summary>
        Public Overloads Sub ArziabiAsync(ByVal naccountusesid As Long, ByVal lSms As Boolean, ByVal userState As Object)
            If (Me.ArziabiOperationCompleted Is Nothing) Then
                Me.ArziabiOperationCompleted = AddressOf Me.OnArziabiOperationCompleted
            End If
            ' The Long and Boolean are boxed in their declared order and sent asynchronously.
            Me.InvokeAsync("Arziabi", New Object() {naccountusesid, lSms}, Me.ArziabiOperationCompleted, userState)
        End Sub
        
        Private Sub OnArziabiOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completion is ignored.
            If (Not (Me.ArziabiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ArziabiCompletedEventArgs wraps the Results array that holds the Boolean reply.
                RaiseEvent ArziabiCompleted(Me, New ArziabiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless void operation: the wrapped request is an empty FaxTransactionNew element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FaxTransactionNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub FaxTransactionNew()
            ' New Object(-1) {} is an array with upper bound -1, which means zero elements and
            ' matches the zero declared parameters; passing Nothing instead of an empty array is
            ' not the same thing.
            Me.Invoke("FaxTransactionNew", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FaxTransactionNewAsync()
            Me.FaxTransactionNewAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Even with no arguments the call still goes through InvokeAsync, so the userState is the
        ''' only way to tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub FaxTransactionNewAsync(ByVal userState As Object)
            If (Me.FaxTransactionNewOperationCompleted Is Nothing) Then
                Me.FaxTransactionNewOperationCompleted = AddressOf Me.OnFaxTransactionNewOperationCompleted
            End If
            ' The same empty array as in the blocking call, since the parameter count must match.
            Me.InvokeAsync("FaxTransactionNew", New Object(-1) {}, Me.FaxTransactionNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxTransactionNewOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody listens.
            If (Not (Me.FaxTransactionNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void operation, so only error, cancellation and state are reported back.
                RaiseEvent FaxTransactionNewCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six arguments: three Integers surrounded by Strings; the server sees them as the
        ''' elements cCommand, nId, nTable, nTypeaccept, nUserid and cDesCancel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConfirmSendsms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfirmSendsms(ByVal cCommand As String, ByVal nId As Integer, ByVal nTable As Integer, ByVal nTypeaccept As Integer, ByVal nUserid As Integer, ByVal cDesCancel As String)
            ' The reply has no return value, so it is not read; failures surface as exceptions
            ' thrown from Invoke.
            Me.Invoke("ConfirmSendsms", New Object() {cCommand, nId, nTable, nTypeaccept, nUserid, cDesCancel})
        End Sub
        
        ''' <summary>
        ''' Forwards all six values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ConfirmSendsmsAsync(ByVal cCommand As String, ByVal nId As Integer, ByVal nTable As Integer, ByVal nTypeaccept As Integer, ByVal nUserid As Integer, ByVal cDesCancel As String)
            Me.ConfirmSendsmsAsync(cCommand, nId, nTable, nTypeaccept, nUserid, cDesCancel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every ConfirmSendsmsAsync call ends up in this overload.
        ''' </summary>
        Public Overloads Sub ConfirmSendsmsAsync(ByVal cCommand As String, ByVal nId As Integer, ByVal nTable As Integer, ByVal nTypeaccept As Integer, ByVal nUserid As Integer, ByVal cDesCancel As String, ByVal userState As Object)
            ' The callback is created on first use only.
            If (Me.ConfirmSendsmsOperationCompleted Is Nothing) Then
                Me.ConfirmSendsmsOperationCompleted = AddressOf Me.OnConfirmSendsmsOperationCompleted
            End If
            ' The array order must stay identical to the blocking method's parameter list.
            Me.InvokeAsync("ConfirmSendsms", New Object() {cCommand, nId, nTable, nTypeaccept, nUserid, cDesCancel}, Me.ConfirmSendsmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmSendsmsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is discarded.
            If (Not (Me.ConfirmSendsmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, since this operation returns nothing.
                RaiseEvent ConfirmSendsmsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight String parameters, each serialized as a child element named after the parameter,
        ''' so the mixed naming such as Companyname and sexid is exactly what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/addinphonebook", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addinphonebook(ByVal cDomainName As String, ByVal cUsername As String, ByVal cPassword As String, ByVal phonebookcode As String, ByVal cMobileno As String, ByVal Companyname As String, ByVal Fullname As String, ByVal sexid As String) As String
            ' The array lists the eight strings in declared order; swapping two of them would
            ' still serialize, because every slot is a String, but would put the values under the
            ' wrong element names.
            Dim results() As Object = Me.Invoke("addinphonebook", New Object() {cDomainName, cUsername, cPassword, phonebookcode, cMobileno, Companyname, Fullname, sexid})
            ' String reply read from element 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all eight strings and a Nothing userState.
        ''' </summary>
        Public Overloads Sub addinphonebookAsync(ByVal cDomainName As String, ByVal cUsername As String, ByVal cPassword As String, ByVal phonebookcode As String, ByVal cMobileno As String, ByVal Companyname As String, ByVal Fullname As String, ByVal sexid As String)
            Me.addinphonebookAsync(cDomainName, cUsername, cPassword, phonebookcode, cMobileno, Companyname, Fullname, sexid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload: it holds the lazily created delegate and starts the request.
        ''' </summary>
        Public Overloads Sub addinphonebookAsync(ByVal cDomainName As String, ByVal cUsername As String, ByVal cPassword As String, ByVal phonebookcode As String, ByVal cMobileno As String, ByVal Companyname As String, ByVal Fullname As String, ByVal sexid As String, ByVal userState As Object)
            If (Me.addinphonebookOperationCompleted Is Nothing) Then
                Me.addinphonebookOperationCompleted = AddressOf Me.OnaddinphonebookOperationCompleted
            End If
            ' The same eight-element array as in the blocking call, in the same order.
            Me.InvokeAsync("addinphonebook", New Object() {cDomainName, cUsername, cPassword, phonebookcode, cMobileno, Companyname, Fullname, sexid}, Me.addinphonebookOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddinphonebookOperationCompleted(ByVal arg As Object)
            ' Ignores the completion when no handler is attached.
            If (Not (Me.addinphonebookCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' addinphonebookCompletedEventArgs gives access to the String reply.
                RaiseEvent addinphonebookCompleted(Me, New addinphonebookCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The square brackets around cDate only escape a Visual Basic keyword; the parameter, and
        ''' so the XML element, is still named cDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/myBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function myBill(ByVal cCommand As String, ByVal [cDate] As String) As System.Data.DataTable
            ' Two String arguments, cCommand then cDate, in declared order.
            Dim results() As Object = Me.Invoke("myBill", New Object() {cCommand, [cDate]})
            ' The response element is deserialized into a DataTable, and the cast hands that table
            ' back to the caller.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState; the brackets are needed at every place the name is
        ''' used.
        ''' </summary>
        Public Overloads Sub myBillAsync(ByVal cCommand As String, ByVal [cDate] As String)
            Me.myBillAsync(cCommand, [cDate], Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares one completion delegate across all myBillAsync calls.
        ''' </summary>
        Public Overloads Sub myBillAsync(ByVal cCommand As String, ByVal [cDate] As String, ByVal userState As Object)
            If (Me.myBillOperationCompleted Is Nothing) Then
                Me.myBillOperationCompleted = AddressOf Me.OnmyBillOperationCompleted
            End If
            ' Starts the request; the DataTable arrives later through myBillCompleted.
            Me.InvokeAsync("myBill", New Object() {cCommand, [cDate]}, Me.myBillOperationCompleted, userState)
        End Sub
        
        Private Sub OnmyBillOperationCompleted(ByVal arg As Object)
            ' No subscriber means the deserialized table is discarded.
            If (Not (Me.myBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' myBillCompletedEventArgs wraps the Results array holding the DataTable.
                RaiseEvent myBillCompleted(Me, New myBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation with one String argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetwaittrySend", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetwaittrySend(ByVal cCommand As String)
            ' Nothing is read from the reply; the call blocks until the server answers.
            Me.Invoke("GetwaittrySend", New Object() {cCommand})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetwaittrySendAsync(ByVal cCommand As String)
            Me.GetwaittrySendAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload that lazily creates the callback and starts the request.
        ''' </summary>
        Public Overloads Sub GetwaittrySendAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetwaittrySendOperationCompleted Is Nothing) Then
                Me.GetwaittrySendOperationCompleted = AddressOf Me.OnGetwaittrySendOperationCompleted
            End If
            ' Single-element array carrying cCommand.
            Me.InvokeAsync("GetwaittrySend", New Object() {cCommand}, Me.GetwaittrySendOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetwaittrySendOperationCompleted(ByVal arg As Object)
            ' Completion is ignored without subscribers.
            If (Not (Me.GetwaittrySendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No return value, so AsyncCompletedEventArgs is used.
                RaiseEvent GetwaittrySendCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes and returns a String array; in literal wrapped style each array is sent as one
        ''' element with a child for each item, so an empty array still produces the wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckFeeVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckFeeVoice(ByVal cData() As String) As String()
            ' The whole array is one element of the Object array, New Object() {cData}, not spread
            ' out into separate arguments; spreading it would give Invoke the wrong parameter
            ' count.
            Dim results() As Object = Me.Invoke("CheckFeeVoice", New Object() {cData})
            ' Element 0 holds the returned String array, cast back from Object.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards the array with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CheckFeeVoiceAsync(ByVal cData() As String)
            Me.CheckFeeVoiceAsync(cData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares one completion delegate across all CheckFeeVoiceAsync calls.
        ''' </summary>
        Public Overloads Sub CheckFeeVoiceAsync(ByVal cData() As String, ByVal userState As Object)
            If (Me.CheckFeeVoiceOperationCompleted Is Nothing) Then
                Me.CheckFeeVoiceOperationCompleted = AddressOf Me.OnCheckFeeVoiceOperationCompleted
            End If
            ' The array is again wrapped as a single argument, as in the blocking call.
            Me.InvokeAsync("CheckFeeVoice", New Object() {cData}, Me.CheckFeeVoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckFeeVoiceOperationCompleted(ByVal arg As Object)
            ' No handler means the returned array is dropped.
            If (Not (Me.CheckFeeVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' CheckFeeVoiceCompletedEventArgs exposes the String array reply.
                RaiseEvent CheckFeeVoiceCompleted(Me, New CheckFeeVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Thirteen parameters. The XmlElementAttribute on bFile makes the bytes travel as base64
        ''' text, where every 3 bytes become 4 characters, so a 300-byte file adds 400 characters to
        ''' the body; cTelNo is sent as an array element and m_scheduleDate as an XML date-time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendVoice(ByVal cDomainname As String, ByVal cUsername As String, ByVal cPassword As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bFile() As Byte, ByVal cFilename As String, ByVal nTrySend As Integer, ByVal cTelNo() As String, ByVal cSubject As String, ByVal m_scheduleDate As Date, ByVal cStartTime As String, ByVal cEndTime As String, ByVal nTypeSend As Integer, ByVal nGetid As Long) As String()
            ' All thirteen values go into the array in declared order; the attribute on bFile
            ' applies here because serialization follows this method's signature.
            Dim results() As Object = Me.Invoke("SendVoice", New Object() {cDomainname, cUsername, cPassword, bFile, cFilename, nTrySend, cTelNo, cSubject, m_scheduleDate, cStartTime, cEndTime, nTypeSend, nGetid})
            ' The reply is a String array read from element 0.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' The async overloads carry no XmlElementAttribute because InvokeAsync takes its
        ''' serialization rules from the blocking SendVoice through the operation name.
        ''' </summary>
        Public Overloads Sub SendVoiceAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cPassword As String, ByVal bFile() As Byte, ByVal cFilename As String, ByVal nTrySend As Integer, ByVal cTelNo() As String, ByVal cSubject As String, ByVal m_scheduleDate As Date, ByVal cStartTime As String, ByVal cEndTime As String, ByVal nTypeSend As Integer, ByVal nGetid As Long)
            Me.SendVoiceAsync(cDomainname, cUsername, cPassword, bFile, cFilename, nTrySend, cTelNo, cSubject, m_scheduleDate, cStartTime, cEndTime, nTypeSend, nGetid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload: it appends userState after the thirteen operation arguments.
        ''' </summary>
        Public Overloads Sub SendVoiceAsync(ByVal cDomainname As String, ByVal cUsername As String, ByVal cPassword As String, ByVal bFile() As Byte, ByVal cFilename As String, ByVal nTrySend As Integer, ByVal cTelNo() As String, ByVal cSubject As String, ByVal m_scheduleDate As Date, ByVal cStartTime As String, ByVal cEndTime As String, ByVal nTypeSend As Integer, ByVal nGetid As Long, ByVal userState As Object)
            ' The callback is created on first use only.
            If (Me.SendVoiceOperationCompleted Is Nothing) Then
                Me.SendVoiceOperationCompleted = AddressOf Me.OnSendVoiceOperationCompleted
            End If
            ' The same thirteen-element array and order as the blocking call; userState stays
            ' outside the array and is never sent to the server.
            Me.InvokeAsync("SendVoice", New Object() {cDomainname, cUsername, cPassword, bFile, cFilename, nTrySend, cTelNo, cSubject, m_scheduleDate, cStartTime, cEndTime, nTypeSend, nGetid}, Me.SendVoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendVoiceOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply is ignored.
            If (Not (Me.SendVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendVoiceCompletedEventArgs wraps the Results array holding the String array
                ' reply.
                RaiseEvent SendVoiceCompleted(Me, New SendVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation taking one String command.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageFormOP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetMessageFormOP(ByVal cCommand As String)
            ' Blocks until the reply; nothing is returned to the caller.
            Me.Invoke("GetMessageFormOP", New Object() {cCommand})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetMessageFormOPAsync(ByVal cCommand As String)
            Me.GetMessageFormOPAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with the shared, lazily created completion delegate.
        ''' </summary>
        Public Overloads Sub GetMessageFormOPAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetMessageFormOPOperationCompleted Is Nothing) Then
                Me.GetMessageFormOPOperationCompleted = AddressOf Me.OnGetMessageFormOPOperationCompleted
            End If
            ' Starts the request; any failure is reported only through the completion event.
            Me.InvokeAsync("GetMessageFormOP", New Object() {cCommand}, Me.GetMessageFormOPOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageFormOPOperationCompleted(ByVal arg As Object)
            ' Completion is ignored without a handler.
            If (Not (Me.GetMessageFormOPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result, so only error, cancellation and state reach the subscriber.
                RaiseEvent GetMessageFormOPCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation taking one String command.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllcharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetAllcharge(ByVal cCommand As String)
            ' The reply has no value to read; the call still blocks until it arrives.
            Me.Invoke("GetAllcharge", New Object() {cCommand})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetAllchargeAsync(ByVal cCommand As String)
            Me.GetAllchargeAsync(cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with the shared completion delegate.
        ''' </summary>
        Public Overloads Sub GetAllchargeAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetAllchargeOperationCompleted Is Nothing) Then
                Me.GetAllchargeOperationCompleted = AddressOf Me.OnGetAllchargeOperationCompleted
            End If
            ' Single-element argument array, as in the blocking call.
            Me.InvokeAsync("GetAllcharge", New Object() {cCommand}, Me.GetAllchargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllchargeOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion is discarded.
            If (Not (Me.GetAllchargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, since there is no return value.
                RaiseEvent GetAllchargeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parameters, six Strings and one Integer, with nPerprice in sixth place; the server
        ''' sees them as elements named after the parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOpCharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOpCharge(ByVal cCommand As String, ByVal cServername As String, ByVal cusername As String, ByVal cPassword As String, ByVal cdomainname As String, ByVal nPerprice As Integer, ByVal cWebService As String) As String()
            ' The array order cCommand, cServername, cusername, cPassword, cdomainname, nPerprice,
            ' cWebService must match the declared signature exactly.
            Dim results() As Object = Me.Invoke("GetOpCharge", New Object() {cCommand, cServername, cusername, cPassword, cdomainname, nPerprice, cWebService})
            ' The String array reply is read from element 0 and cast back from Object.
            Return CType(results(0),String())
        End Function
        
    End Class
    
End Namespace
