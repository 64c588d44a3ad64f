' Client proxy for a SOAP web service that handles message delivery reports, message id lookups,
' SMS forwarding commands and message length checks, with each operation offered as a blocking
' call and as an event-based asynchronous call. A blocking method puts its arguments in an object
' array in parameter order, passes it to the base class Invoke under the operation's name, and
' casts the first returned element. Async overloads create a completion callback on first use and
' queue the call with InvokeAsync. That callback raises the matching Completed event only when a
' handler is attached.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Queues GetMessageDelivery1to1 and returns at once. The outcome arrives through the
        ''' GetMessageDelivery1to1Completed event, not as a return value. userState comes back
        ''' unchanged in the event args' UserState and is the key CancelAsync uses to cancel this
        ''' call, so callers running several calls at once can tell them apart.
        ''' </summary>
        Public Overloads Sub GetMessageDelivery1to1Async(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal longid() As Long, ByVal userState As Object)
            ' The callback delegate is created on the first call and reused by every later call on
            ' this instance. Each operation has its own callback field, so a completion can only
            ' be routed to its own event.
            If (Me.GetMessageDelivery1to1OperationCompleted Is Nothing) Then
                Me.GetMessageDelivery1to1OperationCompleted = AddressOf Me.OnGetMessageDelivery1to1OperationCompleted
            End If
            ' The array must list arguments in the same order as the parameters of the proxy
            ' method registered under this name, because the base class serializes them by
            ' position. The longid array travels as a single element of that array.
            Me.InvokeAsync("GetMessageDelivery1to1", New Object() {cUserName, cPassword, cDomainname, longid}, Me.GetMessageDelivery1to1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class reports that GetMessageDelivery1to1 has finished, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetMessageDelivery1to1OperationCompleted(ByVal arg As Object)
            ' GetMessageDelivery1to1CompletedEvent is the backing delegate Visual Basic generates
            ' for the event. It is Nothing while no handler is subscribed, and in that case no
            ' event args are built.
            If (Not (Me.GetMessageDelivery1to1CompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback. It holds the
                ' raw result array plus the error, the cancel flag and the user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed on so the typed args can expose the reply. A
                ' failure appears in Error instead of being thrown on this path.
                RaiseEvent GetMessageDelivery1to1Completed(Me, New GetMessageDelivery1to1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request element is named after the operation and
        ''' placed in the request namespace, and the first argument is the SOAPAction value. Invoke
        ''' finds this attribute through the method-name string, so renaming the function without
        ''' changing that string breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMessageIds1to1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessageIds1to1(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal nCustomerid() As Long) As Long()
            ' Blocks until the reply arrives. A SOAP fault from the server surfaces here as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("getMessageIds1to1", New Object() {cUserName, cPassword, cDomainname, nCustomerid})
            ' The return value is always the first element of the results array. If the service
            ' sends no array, CType of Nothing yields Nothing rather than an empty array, so
            ' callers should test for Nothing before reading Length.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event's
        ''' UserState will be Nothing.
        ''' </summary>
        Public Overloads Sub getMessageIds1to1Async(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal nCustomerid() As Long)
            Me.getMessageIds1to1Async(cUserName, cPassword, cDomainname, nCustomerid, Nothing)
        End Sub
        
        Public Overloads Sub getMessageIds1to1Async(ByVal cUserName As String, ByVal cPassword As String, ByVal cDomainname As String, ByVal nCustomerid() As Long, ByVal userState As Object)
            If (Me.getMessageIds1to1OperationCompleted Is Nothing) Then
                Me.getMessageIds1to1OperationCompleted = AddressOf Me.OngetMessageIds1to1OperationCompleted
            End If
            ' nCustomerid is sent as one array parameter. An empty array is still serialized and
            ' sent, and the proxy does not check it first.
            Me.InvokeAsync("getMessageIds1to1", New Object() {cUserName, cPassword, cDomainname, nCustomerid}, Me.getMessageIds1to1OperationCompleted, userState)
        End Sub
        
        Private Sub OngetMessageIds1to1OperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessageIds1to1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same Results array, whose first element is the Long()
                ' reply that the blocking getMessageIds1to1 returns.
                RaiseEvent getMessageIds1to1Completed(Me, New getMessageIds1to1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation has no return value, but Invoke still waits for the HTTP response and
        ''' throws on a fault, so the caller blocks until the server answers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckValidMobileAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckValidMobileAll(ByVal cCommand As String)
            ' The results array from Invoke is discarded because there is nothing to return.
            Me.Invoke("CheckValidMobileAll", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub CheckValidMobileAllAsync(ByVal cCommand As String)
            Me.CheckValidMobileAllAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub CheckValidMobileAllAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.CheckValidMobileAllOperationCompleted Is Nothing) Then
                Me.CheckValidMobileAllOperationCompleted = AddressOf Me.OnCheckValidMobileAllOperationCompleted
            End If
            ' The single-element array matches the one cCommand parameter of the blocking
            ' CheckValidMobileAll.
            Me.InvokeAsync("CheckValidMobileAll", New Object() {cCommand}, Me.CheckValidMobileAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckValidMobileAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckValidMobileAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs is used, so handlers
                ' can inspect only Error, Cancelled and UserState.
                RaiseEvent CheckValidMobileAllCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the wrapped request element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getmsgmagfa", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub getmsgmagfa()
            ' New Object(-1) {} creates a zero-length array: in Visual Basic the bound is the
            ' upper index, so -1 means no elements, which matches the empty parameter list.
            Me.Invoke("getmsgmagfa", New Object(-1) {})
        End Sub
        
        Public Overloads Sub getmsgmagfaAsync()
            Me.getmsgmagfaAsync(Nothing)
        End Sub
        
        Public Overloads Sub getmsgmagfaAsync(ByVal userState As Object)
            If (Me.getmsgmagfaOperationCompleted Is Nothing) Then
                Me.getmsgmagfaOperationCompleted = AddressOf Me.OngetmsgmagfaOperationCompleted
            End If
            ' Uses the same empty argument array as the blocking call; only the callback and
            ' userState differ.
            Me.InvokeAsync("getmsgmagfa", New Object(-1) {}, Me.getmsgmagfaOperationCompleted, userState)
        End Sub
        
        Private Sub OngetmsgmagfaOperationCompleted(ByVal arg As Object)
            If (Not (Me.getmsgmagfaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the other void operations, completion exposes only the error, cancel state
                ' and userState.
                RaiseEvent getmsgmagfaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' naccountUsesid is declared Integer, so it is serialized as a 32-bit XML int. Changing
        ''' its type changes the request the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SmsSentToServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SmsSentToServer(ByVal naccountUsesid As Integer) As String
            Dim results() As Object = Me.Invoke("SmsSentToServer", New Object() {naccountUsesid})
            ' A reply that is missing or nil becomes Nothing after the cast, not an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SmsSentToServerAsync(ByVal naccountUsesid As Integer)
            Me.SmsSentToServerAsync(naccountUsesid, Nothing)
        End Sub
        
        Public Overloads Sub SmsSentToServerAsync(ByVal naccountUsesid As Integer, ByVal userState As Object)
            If (Me.SmsSentToServerOperationCompleted Is Nothing) Then
                Me.SmsSentToServerOperationCompleted = AddressOf Me.OnSmsSentToServerOperationCompleted
            End If
            ' Sends the single Integer id and registers the callback that raises
            ' SmsSentToServerCompleted.
            Me.InvokeAsync("SmsSentToServer", New Object() {naccountUsesid}, Me.SmsSentToServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSmsSentToServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SmsSentToServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive Results, so a handler can read the same String the
                ' blocking SmsSentToServer would return.
                RaiseEvent SmsSentToServerCompleted(Me, New SmsSentToServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike SmsSentToServer, this operation takes an account id and a server name, sent in
        ''' that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SmsSentToServer1To1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SmsSentToServer1To1(ByVal naccountid As Integer, ByVal cServerName As String) As String
            Dim results() As Object = Me.Invoke("SmsSentToServer1To1", New Object() {naccountid, cServerName})
            ' The first result element is cast to String, and an absent reply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SmsSentToServer1To1Async(ByVal naccountid As Integer, ByVal cServerName As String)
            Me.SmsSentToServer1To1Async(naccountid, cServerName, Nothing)
        End Sub
        
        Public Overloads Sub SmsSentToServer1To1Async(ByVal naccountid As Integer, ByVal cServerName As String, ByVal userState As Object)
            If (Me.SmsSentToServer1To1OperationCompleted Is Nothing) Then
                Me.SmsSentToServer1To1OperationCompleted = AddressOf Me.OnSmsSentToServer1To1OperationCompleted
            End If
            ' Both arguments go in one array in declaration order, naccountid first.
            Me.InvokeAsync("SmsSentToServer1To1", New Object() {naccountid, cServerName}, Me.SmsSentToServer1To1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSmsSentToServer1To1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SmsSentToServer1To1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SmsSentToServer1To1Completed(Me, New SmsSentToServer1To1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ShowError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShowError(ByVal cErrorCode As String, ByVal cLanShow As String) As String
            Dim results() As Object = Me.Invoke("ShowError", New Object() {cErrorCode, cLanShow})
            ' If the server returns no text, the caller receives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ShowErrorAsync(ByVal cErrorCode As String, ByVal cLanShow As String)
            Me.ShowErrorAsync(cErrorCode, cLanShow, Nothing)
        End Sub
        
        Public Overloads Sub ShowErrorAsync(ByVal cErrorCode As String, ByVal cLanShow As String, ByVal userState As Object)
            If (Me.ShowErrorOperationCompleted Is Nothing) Then
                Me.ShowErrorOperationCompleted = AddressOf Me.OnShowErrorOperationCompleted
            End If
            Me.InvokeAsync("ShowError", New Object() {cErrorCode, cLanShow}, Me.ShowErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnShowErrorOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShowErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the same String reply through ShowErrorCompletedEventArgs, or
                ' Error if the call failed.
                RaiseEvent ShowErrorCompleted(Me, New ShowErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageLength", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageLength(ByVal cBody As String) As Integer
            Dim results() As Object = Me.Invoke("GetMessageLength", New Object() {cBody})
            ' CType unboxes the result: a reply of 42 arrives as a boxed Integer and is returned
            ' as 42. If the element were missing, CType(Nothing, Integer) gives 0, which looks the
            ' same as a real zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetMessageLengthAsync(ByVal cBody As String)
            Me.GetMessageLengthAsync(cBody, Nothing)
        End Sub
        
        Public Overloads Sub GetMessageLengthAsync(ByVal cBody As String, ByVal userState As Object)
            If (Me.GetMessageLengthOperationCompleted Is Nothing) Then
                Me.GetMessageLengthOperationCompleted = AddressOf Me.OnGetMessageLengthOperationCompleted
            End If
            ' cBody is sent as is, and a Nothing body is serialized as an absent or nil element
            ' rather than an empty string.
            Me.InvokeAsync("GetMessageLength", New Object() {cBody}, Me.GetMessageLengthOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageLengthOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageLengthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessageLengthCompleted(Me, New GetMessageLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnicodeMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnicodeMessage(ByVal cBody As String) As Integer
            Dim results() As Object = Me.Invoke("GetUnicodeMessage", New Object() {cBody})
            ' The same unboxing rule applies here: a missing value comes back as 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetUnicodeMessageAsync(ByVal cBody As String)
            Me.GetUnicodeMessageAsync(cBody, Nothing)
        End Sub
        
        Public Overloads Sub GetUnicodeMessageAsync(ByVal cBody As String, ByVal userState As Object)
            If (Me.GetUnicodeMessageOperationCompleted Is Nothing) Then
                Me.GetUnicodeMessageOperationCompleted = AddressOf Me.OnGetUnicodeMessageOperationCompleted
            End If
            Me.InvokeAsync("GetUnicodeMessage", New Object() {cBody}, Me.GetUnicodeMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnicodeMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnicodeMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnicodeMessageCompleted(Me, New GetUnicodeMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSms(ByVal cFrom As String, ByVal cTo As String, ByVal cText As String, ByVal cEnterRed_Date As String, ByVal cStatus As String, ByVal cMessageId As String, ByVal cCommand As String) As String
            ' The array order here must stay in step with the parameter list above; swapping two
            ' string arguments still compiles but sends the values under the wrong element names.
            Dim results() As Object = Me.Invoke("GetSms", New Object() {cFrom, cTo, cText, cEnterRed_Date, cStatus, cMessageId, cCommand})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSmsAsync(ByVal cFrom As String, ByVal cTo As String, ByVal cText As String, ByVal cEnterRed_Date As String, ByVal cStatus As String, ByVal cMessageId As String, ByVal cCommand As String)
            Me.GetSmsAsync(cFrom, cTo, cText, cEnterRed_Date, cStatus, cMessageId, cCommand, Nothing)
        End Sub
        
        ''' <summary>
        ''' The long argument list is repeated word for word in the array below. Adding or
        ''' reordering a parameter needs the same change here, in the blocking GetSms, and in the
        ''' service.
        ''' </summary>
        Public Overloads Sub GetSmsAsync(ByVal cFrom As String, ByVal cTo As String, ByVal cText As String, ByVal cEnterRed_Date As String, ByVal cStatus As String, ByVal cMessageId As String, ByVal cCommand As String, ByVal userState As Object)
            If (Me.GetSmsOperationCompleted Is Nothing) Then
                Me.GetSmsOperationCompleted = AddressOf Me.OnGetSmsOperationCompleted
            End If
            Me.InvokeAsync("GetSms", New Object() {cFrom, cTo, cText, cEnterRed_Date, cStatus, cMessageId, cCommand}, Me.GetSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetSmsCompletedEventArgs gets the raw Results, whose first element is the String
                ' reply.
                RaiseEvent GetSmsCompleted(Me, New GetSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendtraffictoUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendtraffictoUser(ByVal nAccountusesid As Long, ByVal cUserid As String)
            ' The results array is ignored because the operation returns nothing.
            Me.Invoke("SendtraffictoUser", New Object() {nAccountusesid, cUserid})
        End Sub
        
        Public Overloads Sub SendtraffictoUserAsync(ByVal nAccountusesid As Long, ByVal cUserid As String)
            Me.SendtraffictoUserAsync(nAccountusesid, cUserid, Nothing)
        End Sub
        
        Public Overloads Sub SendtraffictoUserAsync(ByVal nAccountusesid As Long, ByVal cUserid As String, ByVal userState As Object)
            If (Me.SendtraffictoUserOperationCompleted Is Nothing) Then
                Me.SendtraffictoUserOperationCompleted = AddressOf Me.OnSendtraffictoUserOperationCompleted
            End If
            ' The Long and String are boxed into the array in the same order as the blocking call.
            Me.InvokeAsync("SendtraffictoUser", New Object() {nAccountusesid, cUserid}, Me.SendtraffictoUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendtraffictoUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendtraffictoUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler can learn only whether the call failed or was cancelled, since no data
                ' comes back.
                RaiseEvent SendtraffictoUserCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendRecTocustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendRecTocustomer(ByVal cCommand As String)
            Me.Invoke("SendRecTocustomer", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub SendRecTocustomerAsync(ByVal cCommand As String)
            Me.SendRecTocustomerAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub SendRecTocustomerAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.SendRecTocustomerOperationCompleted Is Nothing) Then
                Me.SendRecTocustomerOperationCompleted = AddressOf Me.OnSendRecTocustomerOperationCompleted
            End If
            ' Queues the command and routes completion to SendRecTocustomerCompleted through its
            ' own callback field.
            Me.InvokeAsync("SendRecTocustomer", New Object() {cCommand}, Me.SendRecTocustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendRecTocustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendRecTocustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendRecTocustomerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Sendtoc1Customer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Sendtoc1Customer(ByVal cAccountid As String)
            Me.Invoke("Sendtoc1Customer", New Object() {cAccountid})
        End Sub
        
        Public Overloads Sub Sendtoc1CustomerAsync(ByVal cAccountid As String)
            Me.Sendtoc1CustomerAsync(cAccountid, Nothing)
        End Sub
        
        Public Overloads Sub Sendtoc1CustomerAsync(ByVal cAccountid As String, ByVal userState As Object)
            If (Me.Sendtoc1CustomerOperationCompleted Is Nothing) Then
                Me.Sendtoc1CustomerOperationCompleted = AddressOf Me.OnSendtoc1CustomerOperationCompleted
            End If
            ' Same single-argument pattern as the blocking call, with the callback created on
            ' first use.
            Me.InvokeAsync("Sendtoc1Customer", New Object() {cAccountid}, Me.Sendtoc1CustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendtoc1CustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.Sendtoc1CustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Sendtoc1CustomerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getsms80", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Getsms80(ByVal cCommand As String)
            Me.Invoke("Getsms80", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub Getsms80Async(ByVal cCommand As String)
            Me.Getsms80Async(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub Getsms80Async(ByVal cCommand As String, ByVal userState As Object)
            If (Me.Getsms80OperationCompleted Is Nothing) Then
                Me.Getsms80OperationCompleted = AddressOf Me.OnGetsms80OperationCompleted
            End If
            ' The completion handler gets no result, only Error, Cancelled and UserState.
            Me.InvokeAsync("Getsms80", New Object() {cCommand}, Me.Getsms80OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetsms80OperationCompleted(ByVal arg As Object)
            If (Not (Me.Getsms80CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Getsms80Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendDeltoCustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendDeltoCustomer(ByVal cCommand As String)
            Me.Invoke("SendDeltoCustomer", New Object() {cCommand})
        End Sub
        
        Public Overloads Sub SendDeltoCustomerAsync(ByVal cCommand As String)
            Me.SendDeltoCustomerAsync(cCommand, Nothing)
        End Sub
        
        Public Overloads Sub SendDeltoCustomerAsync(ByVal cCommand As String, ByVal userState As Object)
            If (Me.SendDeltoCustomerOperationCompleted Is Nothing) Then
                Me.SendDeltoCustomerOperationCompleted = AddressOf Me.OnSendDeltoCustomerOperationCompleted
            End If
            ' Queues the call without blocking; failures reach SendDeltoCustomerCompleted through
            ' Error.
            Me.InvokeAsync("SendDeltoCustomer", New Object() {cCommand}, Me.SendDeltoCustomerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendDeltoCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendDeltoCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendDeltoCustomerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendTocus1MobUses", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendTocus1MobUses(ByVal cAccountid As String)
            Me.Invoke("SendTocus1MobUses", New Object() {cAccountid})
        End Sub
        
        Public Overloads Sub SendTocus1MobUsesAsync(ByVal cAccountid As String)
            Me.SendTocus1MobUsesAsync(cAccountid, Nothing)
        End Sub
        
        Public Overloads Sub SendTocus1MobUsesAsync(ByVal cAccountid As String, ByVal userState As Object)
            If (Me.SendTocus1MobUsesOperationCompleted Is Nothing) Then
                Me.SendTocus1MobUsesOperationCompleted = AddressOf Me.OnSendTocus1MobUsesOperationCompleted
            End If
            ' Wraps the account id in a one-element array and queues the call.
            Me.InvokeAsync("SendTocus1MobUses", New Object() {cAccountid}, Me.SendTocus1MobUsesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendTocus1MobUsesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendTocus1MobUsesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendTocus1MobUsesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/vallatorDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function vallatorDelivery(ByVal cCommand As String, ByVal cFormatSms As String, ByVal asid() As Long, ByVal nsmsstatus() As Integer, ByVal adate() As String) As Long()
            Dim results() As Object = Me.Invoke("vallatorDelivery", New Object() {cCommand, cFormatSms, asid, nsmsstatus, adate})
            ' The Long() reply is the first result element, and Nothing comes back if the service
            ' sends no array.
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub vallatorDeliveryAsync(ByVal cCommand As String, ByVal cFormatSms As String, ByVal asid() As Long, ByVal nsmsstatus() As Integer, ByVal adate() As String)
            Me.vallatorDeliveryAsync(cCommand, cFormatSms, asid, nsmsstatus, adate, Nothing)
        End Sub
        
        Public Overloads Sub vallatorDeliveryAsync(ByVal cCommand As String, ByVal cFormatSms As String, ByVal asid() As Long, ByVal nsmsstatus() As Integer, ByVal adate() As String, ByVal userState As Object)
            If (Me.vallatorDeliveryOperationCompleted Is Nothing) Then
                Me.vallatorDeliveryOperationCompleted = AddressOf Me.OnvallatorDeliveryOperationCompleted
            End If
            ' The five arguments are placed in declaration order, so the three arrays keep their
            ' positions in the request.
            Me.InvokeAsync("vallatorDelivery", New Object() {cCommand, cFormatSms, asid, nsmsstatus, adate}, Me.vallatorDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnvallatorDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.vallatorDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' vallatorDeliveryCompletedEventArgs gets Results, so a handler reads the same
                ' Long() the blocking call returns.
                RaiseEvent vallatorDeliveryCompleted(Me, New vallatorDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryEvent80", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeliveryEvent80(ByVal cCommand As String, ByVal lDeligate As Boolean)
            ' No value is returned, so only a thrown exception signals failure.
            Me.Invoke("DeliveryEvent80", New Object() {cCommand, lDeligate})
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeliveryEvent80Async(ByVal cCommand As String, ByVal lDeligate As Boolean)
            Me.DeliveryEvent80Async(cCommand, lDeligate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues DeliveryEvent80 and routes its completion through
        ''' OnDeliveryEvent80OperationCompleted, which is bound on first use like the other
        ''' operations' callbacks.
        ''' </summary>
        Public Overloads Sub DeliveryEvent80Async(ByVal cCommand As String, ByVal lDeligate As Boolean, ByVal userState As Object)
            If (Me.DeliveryEvent80OperationCompleted Is Nothing) Then
                Me.DeliveryEvent80OperationCompleted = AddressOf Me.OnDeliveryEvent80OperationCompleted
            End If
            ' The Boolean is boxed into the argument array next to the command, in the same order
            ' as the blocking DeliveryEvent80.
            Me.InvokeAsync("DeliveryEvent80", New Object() {cCommand, lDeligate}, Me.DeliveryEvent80OperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
