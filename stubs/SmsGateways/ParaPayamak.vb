' Stand-in for the Para Payamak SOAP web service (SenderType 14), http://sms.ahoorasms.ir/SMSWS/soapwebservice.asmx,
' that the program's proxy ir.parapayamak.sms.SOAPWebService calls: doc/literal, namespace http://tempuri.org/, with
' the four operations clsSMS.PayamakAriaAfeParaPayamak.vb, clsSMS.MelliAriaParaPayamakReceive.vb and clsSMS.MelliAriaParaDeliveryKasraMagfaAsanak.vb use. The work is done by GatewayStore (provider
' "parapayamak"); WSID and Domain name the caller's panel and are not checked. A send answers one value per
' recipient: the message id, or the service's code (51 wrong user or password, 54 no recipient, 59 empty text,
' 100 no credit left). A status query answers one value per id: 50 sent, 1 delivered, 2 not delivered, 100 unknown
' id (51 for a wrong login). The credit is 0 for a wrong login. Inbound messages come once each; a wrong login
' is a SOAP fault.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports SMS_SERVICE.ir.parapayamak.sms

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="SOAPWebServiceSoap", [Namespace]:="http://tempuri.org/")>
Public Class ParaPayamak
    Inherits WebService

    Private Const Provider As String = "parapayamak"

    <WebMethod()>
    Public Function SendArray(WSID As Integer, UserName As String, Password As String, Domain As String, RecipientNumber As String(), MessageBody As String, SpecialNumber As String, IsFlashMessage As String, CheckingMessageID As Long()) As Long()
        Dim account = GatewayStore.Login(Provider, UserName, Password)
        If account Is Nothing Then Return {51}
        If RecipientNumber Is Nothing OrElse RecipientNumber.Length = 0 Then Return {54}
        If String.IsNullOrEmpty(MessageBody) Then Return {59}
        Return RecipientNumber.Select(Function(number)
                                          Dim m = GatewayStore.Send(Provider, account, SpecialNumber, number, MessageBody)
                                          Return If(m Is Nothing, 100L, m.Id)
                                      End Function).ToArray()
    End Function

    <WebMethod()>
    Public Function GetInboxMessage(WSID As Integer, UserName As String, Password As String, Domain As String, NumberOfMessage As Integer) As InboxItem()
        If GatewayStore.Login(Provider, UserName, Password) Is Nothing Then Throw New SoapException("Invalid username or password", SoapException.ClientFaultCode)
        Dim inbox = GatewayStore.Receive(Provider, Nothing)
        If inbox.Count = 0 Then Return Nothing
        Return inbox.Select(Function(m) New InboxItem With {.InboxID = m.Id, .SenderNumber = m.Number, .SpecialNumber = m.Line,
                                                            .MessageBody = m.Text, .ReceiveDate = m.Time}).ToArray()
    End Function

    <WebMethod()>
    Public Function GetMessageStatus(WSID As Integer, UserName As String, Password As String, Domain As String, MessageID As Long()) As Long()
        Dim account = GatewayStore.Login(Provider, UserName, Password)
        If account Is Nothing Then Return {51}
        Return If(MessageID, New Long() {}).Select(Function(id)
                                                       Dim m = GatewayStore.Find(Provider, id)
                                                       If m Is Nothing OrElse m.User <> account.User Then Return 100L
                                                       Return If(m.State = DeliveryState.Delivered, 1L, If(m.State = DeliveryState.Failed, 2L, 50L))
                                                   End Function).ToArray()
    End Function

    <WebMethod()>
    Public Function GetCredit(WSID As Integer, UserName As String, Password As String, Domain As String) As Long
        Dim account = GatewayStore.Login(Provider, UserName, Password)
        Return If(account Is Nothing, 0, account.Credit)
    End Function

End Class
