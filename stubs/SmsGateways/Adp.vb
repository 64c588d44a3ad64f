' Stand-in for the adpdigital messaging web service (com.adpdigital.ws.JaxRpcMessagingServiceService in the
' program, SenderType 2 and the ADP calls): document/literal SOAP in the namespace
' http://www.adpdigital.com/services/messaging with an empty SOAPAction, so requests are routed by their body
' element; at /adpdigital/services/MessagingService.asmx. The work is done by GatewayStore (provider "adp").
' Results carry the service's status: 0 done, 1 wrong user name, 2 wrong password, 5 no credit (then no ids).
' getStatus answers a message's state as the program reads it: 77 waiting, 31 delivered, 32 not delivered,
' 29 unknown id. receive hands each inbound message out once, at most maxSize of them when maxSize > 0.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.com.adpdigital.ws

<WebService(Namespace:="http://www.adpdigital.com/services/messaging")>
<WebServiceBinding(Name:="MessagingServiceSoapBinding", [Namespace]:="http://www.adpdigital.com/services/messaging")>
<SoapDocumentService(RoutingStyle:=SoapServiceRoutingStyle.RequestElement)>
Public Class Adp
    Inherits WebService

    Private Const Provider As String = "adp"
    Private Const Ns As String = "http://www.adpdigital.com/services/messaging"

    ' 0 with the account, or the refusal: 1 wrong user name, 2 wrong password.
    Private Shared Function Login(userName As String, password As String, ByRef account As GatewayAccount) As Short
        account = GatewayStore.Login(Provider, userName, password)
        If account IsNot Nothing Then Return 0
        Return If(GatewayStore.Login(Provider, userName, Nothing) Is Nothing, 1S, 2S)
    End Function

    <WebMethod(), SoapDocumentMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function send(userName As String, password As String, sourceNo As String, <XmlElement("destNo")> destNo As String(),
                         sourcePort As String, destPort As String, <XmlElement("clientId")> clientId As String(), messageType As Short,
                         encoding As Short, longSupported As Boolean, dueTime As Date, content As String) As <XmlElement("sendReturn")> SendResult
        Dim account As GatewayAccount = Nothing
        Dim result As New SendResult With {.status = Login(userName, password, account)}
        If account Is Nothing Then Return result
        Dim ids As New List(Of Long)
        For Each number In If(destNo, New String() {})
            Dim m = GatewayStore.Send(Provider, account, sourceNo, number, content)
            If m Is Nothing Then Return New SendResult With {.status = 5}
            ids.Add(m.Id)
        Next
        result.id = ids.ToArray()
        Return result
    End Function

    <WebMethod(), SoapDocumentMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function getBalance(userName As String, password As String, facilityId As Short) As <XmlElement("getBalanceReturn")> BalanceResult
        Dim account As GatewayAccount = Nothing
        Dim result As New BalanceResult With {.status = Login(userName, password, account)}
        If account IsNot Nothing Then result.balance = account.Credit
        Return result
    End Function

    <WebMethod(), SoapDocumentMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function receive(userName As String, password As String, shortNumber As String, start As Long, maxSize As Integer) As <XmlElement("receiveReturn")> ReceiveResult
        Dim account As GatewayAccount = Nothing
        Dim result As New ReceiveResult With {.status = Login(userName, password, account)}
        If account Is Nothing Then Return result
        result.messages = GatewayStore.Receive(Provider, shortNumber, maxSize).Select(
            Function(m) New IncomingMessage With {.id = m.Id, .from = m.Number, .to = m.Line, .content = m.Text, .time = m.Time, .encoding = 2, .type = 1}).ToArray()
        Return result
    End Function

    <WebMethod(), SoapDocumentMethod("", RequestNamespace:=Ns, ResponseNamespace:=Ns)>
    Public Function getStatus(messageId As Long) As <XmlElement("getStatusReturn")> Short
        Dim m = GatewayStore.Find(Provider, messageId)
        If m Is Nothing Then Return 29
        Select Case m.State
            Case DeliveryState.Delivered : Return 31
            Case DeliveryState.Failed : Return 32
            Case Else : Return 77
        End Select
    End Function

End Class
