' Stand-in for the Magfa SOAPSmsQueue web service (com.magfa.sms.SoapSmsQueuableImplementationService, through
' clsMagfaWebserviceClient, SenderType 4): rpc/encoded SOAP in the namespace http://magfa.com/soap/SOAPSmsQueue
' with an empty SOAPAction, so requests are routed by their body element; at /magfa/services/SOAPSmsQueue.asmx.
' The account comes from HTTP Basic credentials (asked for with a 401); the domain argument is not checked.
' The work is done by GatewayStore (provider "magfa").
'   enqueue       queues each message: 0 for a queued one (its id is got with getMessageId), or the service's
'                 code: 19 wrong user name or password, 13 empty text, 14 no credit, 106 no recipient, 108 no sender
'   getMessageId  the id of the message queued with that checking id, -1 when there is none
'   getCredit     the account's credit, or 19
'   getAllMessages at most numberOfMessages inbound messages, each handed out once, as an array typed
'                 CustomerReturnIncomingFormat on the wire (the caller casts to that type); a wrong login
'                 gives one item with errorResult 19
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.com.magfa.sms

<WebService(Namespace:="http://magfa.com/soap/SOAPSmsQueue")>
<WebServiceBinding(Name:="TSOAPSoapBinding", [Namespace]:="http://magfa.com/soap/SOAPSmsQueue")>
<SoapRpcService(RoutingStyle:=SoapServiceRoutingStyle.RequestElement)>
<SoapInclude(GetType(CustomerReturnIncomingFormat))>
Public Class Magfa
    Inherits WebService

    Private Const Provider As String = "magfa"
    Private Const Ns As String = "http://magfa.com/soap/SOAPSmsQueue"
    Private Const WrongLogin As Integer = 19

    ' The ids of queued messages by user and checking id.
    Private Shared ReadOnly checking As New Dictionary(Of String, Long)

    ' The account of the request's Basic credentials. Without credentials it answers 401 (the client sends
    ' them again with the request) and asked is True; with wrong ones it gives Nothing.
    Private Function Login(ByRef asked As Boolean) As GatewayAccount
        Dim auth = Context.Request.Headers("Authorization")
        If auth Is Nothing OrElse Not auth.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then
            Context.Response.StatusCode = 401
            Context.Response.AddHeader("WWW-Authenticate", "Basic realm=""SOAPSmsQueue""")
            asked = True
            Return Nothing
        End If
        Dim pair = Text.Encoding.UTF8.GetString(Convert.FromBase64String(auth.Substring(6).Trim())).Split({":"c}, 2)
        Return GatewayStore.Login(Provider, pair(0), If(pair.Length > 1, pair(1), ""))
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function enqueue(domain As String, messageBodies As String(), recipientNumbers As String(), senderNumbers As String(), encodings As Integer(),
                            udhs As String(), messageClasses As Integer(), priorities As Integer(), checkingMessageIds As Long()) As <SoapElement("enqueueReturn")> Long()
        Dim asked As Boolean
        Dim account = Login(asked)
        If asked Then Return Nothing
        If account Is Nothing Then Return {WrongLogin}
        If recipientNumbers Is Nothing OrElse recipientNumbers.Length = 0 Then Return {106}
        If senderNumbers Is Nothing OrElse senderNumbers.Length = 0 Then Return {108}
        Dim results As New List(Of Long)
        For i = 0 To recipientNumbers.Length - 1
            Dim body = If(messageBodies IsNot Nothing AndAlso i < messageBodies.Length, messageBodies(i), Nothing)
            If String.IsNullOrEmpty(body) Then results.Add(13) : Continue For
            Dim m = GatewayStore.Send(Provider, account, senderNumbers(Math.Min(i, senderNumbers.Length - 1)), recipientNumbers(i), body)
            If m Is Nothing Then results.Add(14) : Continue For
            If checkingMessageIds IsNot Nothing AndAlso i < checkingMessageIds.Length Then
                SyncLock checking
                    checking(account.User & ":" & checkingMessageIds(i)) = m.Id
                End SyncLock
            End If
            results.Add(0)
        Next
        Return results.ToArray()
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function getMessageId(domain As String, checkingMessageId As Long) As <SoapElement("getMessageIdReturn")> Long
        Dim asked As Boolean
        Dim account = Login(asked)
        If asked Then Return 0
        If account Is Nothing Then Return WrongLogin
        Dim id As Long
        SyncLock checking
            If Not checking.TryGetValue(account.User & ":" & checkingMessageId, id) Then Return -1
        End SyncLock
        Return If(GatewayStore.Find(Provider, id) Is Nothing, -1, id)
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function getCredit(domain As String) As <SoapElement("getCreditReturn")> Single
        Dim asked As Boolean
        Dim account = Login(asked)
        If asked Then Return 0
        Return If(account Is Nothing, WrongLogin, account.Credit)
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function getAllMessages(domain As String, numberOfMessages As Integer) As <SoapElement("getAllMessagesReturn")> CustomerReturnIncomingFormat()
        Dim asked As Boolean
        Dim account = Login(asked)
        If asked Then Return Nothing
        If account Is Nothing Then Return {New CustomerReturnIncomingFormat With {.errorResult = WrongLogin.ToString()}}
        Return GatewayStore.Receive(Provider, Nothing, numberOfMessages).Select(
            Function(m) New CustomerReturnIncomingFormat With {.senderNumber = m.Number, .recipientNumber = m.Line, .body = m.Text}).ToArray()
    End Function

End Class
