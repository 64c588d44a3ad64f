' Stand-in for the PayamSMS (Atieh Dadeh Pardaz) SOAP web service (SenderType 22),
' https://new.payamsms.com/services/v2/index.php, that the program's proxy com.payamsms.beta.SMSAPI calls:
' rpc/encoded, namespace urn:SMSAPIwsdl, with the four operations clsSMS.PayamSms.vb uses and their SOAPActions. The
' work is done by GatewayStore (provider "payamsms"). Errors come back in place of the id as the service's codes:
' E5 wrong user or password, E6 no credit, E305 unknown message id. A delivery result carries the message id and
' its state (0 waiting, 1 delivered, 2 not delivered); inbound messages from the asked id on come once each.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.com.payamsms.beta

<WebService(Namespace:="urn:SMSAPIwsdl")>
<WebServiceBinding(Name:="SMSAPIBinding", [Namespace]:="urn:SMSAPIwsdl")>
<SoapRpcService()>
<SoapInclude(GetType(SendResult)), SoapInclude(GetType(ReceiveResult)), SoapInclude(GetType(DeliveryResult))>
Public Class PayamSms
    Inherits WebService

    Private Const Provider As String = "payamsms"

    <WebMethod(), SoapRpcMethod("urn:SMSAPIwsdl#Send", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>
    Public Function Send(organization As String, username As String, password As String, srcNumber As String, body As String, destNo As String()) As <SoapElement("return")> SendResult()
        Dim account = GatewayStore.Login(Provider, username, password)
        Dim results As New List(Of SendResult)
        For Each number In If(destNo, New String() {})
            Dim id As String = "E5"
            If account IsNot Nothing Then
                Dim m = GatewayStore.Send(Provider, account, srcNumber, number, body)
                id = If(m Is Nothing, "E6", m.Id.ToString())
            End If
            results.Add(New SendResult With {.ID = id, .Mobile = number})
        Next
        Return results.ToArray()
    End Function

    ' The line's messages with an id from "id" on; Nothing when there is none.
    <WebMethod(), SoapRpcMethod("urn:SMSAPIwsdl#ViewReceive", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>
    Public Function ViewReceive(organization As String, username As String, password As String, number As String, id As String) As <SoapElement("return")> ReceiveResult()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return {New ReceiveResult With {.ID = "E5"}}
        Dim inbox = GatewayStore.Receive(Provider, number).Where(Function(m) m.Id >= Val(id)).ToList()
        If inbox.Count = 0 Then Return Nothing
        Return inbox.Select(Function(m) New ReceiveResult With {.ID = m.Id.ToString(), .From = m.Number, .To = m.Line,
                                                                .Date = m.Time.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), .Body = m.Text}).ToArray()
    End Function

    <WebMethod(), SoapRpcMethod("urn:SMSAPIwsdl#getStatuses", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>
    Public Function getStatuses_OriginalID(organization As String, username As String, password As String, Ids As Long()) As <SoapElement("return")> DeliveryResult()
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return {New DeliveryResult With {.ID = "E5"}}
        Return If(Ids, New Long() {}).Select(Function(id) Delivery(account, id)).ToArray()
    End Function

    <WebMethod(), SoapRpcMethod("urn:SMSAPIwsdl#return account balance", RequestNamespace:="urn:SMSAPIwsdl", ResponseNamespace:="urn:SMSAPIwsdl")>
    Public Function Balance(organization As String, username As String, password As String) As <SoapElement("return")> String
        Dim account = GatewayStore.Login(Provider, username, password)
        Return If(account Is Nothing, "E5", account.Credit.ToString())
    End Function

    Private Shared Function Delivery(account As GatewayAccount, id As Long) As DeliveryResult
        Dim m = GatewayStore.Find(Provider, id)
        If m Is Nothing OrElse m.User <> account.User Then Return New DeliveryResult With {.ID = "E305", .CheckID = id.ToString()}
        Return New DeliveryResult With {.ID = id.ToString(), .CheckID = id.ToString(), .Status = CInt(m.State).ToString()}
    End Function

End Class
