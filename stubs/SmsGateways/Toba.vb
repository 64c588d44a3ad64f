' Stand-in for the Toba (tsms) SOAP web service (SenderType 16), http://www.tsms.ir/soapWSDL/, that the program's
' proxy ir.tsms.www.tsmsSoapService calls: rpc/encoded, namespace http://sms.tsms.ir/, empty SOAPAction (so requests
' are routed by their element), with the three operations clsSMS.KavenegarTobaMehrAfzarGreenLandMelli.vb, clsSMS.TobaMehrAfzarReceive.vb and clsSMS.GreenLandMagfaTobaAndResultCodes.vb use. The work
' is done by GatewayStore (provider "tsms"). A send answers one value per message: the message id, or the service's
' code (-8 wrong user or password, -14 no credit left, -16 arrays that don't match). A delivery query answers one
' value per id: 0 not yet known, 1 delivered, 2 not delivered, -11 unknown id (-8 for a wrong login). Received
' messages come once each; a wrong login is a SOAP fault.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.ir.tsms.www

<WebService(Namespace:="http://sms.tsms.ir/")>
<WebServiceBinding(Name:="tsms_Binding", [Namespace]:="http://sms.tsms.ir/")>
<SoapRpcService(RoutingStyle:=SoapServiceRoutingStyle.RequestElement)>
<SoapInclude(GetType(object3))>
Public Class Toba
    Inherits WebService

    Private Const Provider As String = "tsms"

    <WebMethod(), SoapRpcMethod("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>
    Public Function sendSms(username As String, password As String, sms_number As String(), mobile As String(), msg As String(), mclass As String(), messageid As String) As Integer()
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return {-8}
        If mobile Is Nothing OrElse sms_number Is Nothing OrElse msg Is Nothing OrElse sms_number.Length <> mobile.Length OrElse msg.Length <> mobile.Length Then Return {-16}
        Dim results As New List(Of Integer)
        For i As Integer = 0 To mobile.Length - 1
            Dim m = GatewayStore.Send(Provider, account, sms_number(i), mobile(i), msg(i))
            results.Add(If(m Is Nothing, -14, CInt(m.Id)))
        Next
        Return results.ToArray()
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>
    Public Function GetSmsReceived(username As String, password As String) As <SoapElement("GetSmsReceivedResponse")> object3()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Throw New SoapException("Invalid username or password", SoapException.ClientFaultCode)
        Dim inbox = GatewayStore.Receive(Provider, Nothing)
        If inbox.Count = 0 Then Return Nothing
        Return inbox.Select(Function(m) New object3 With {.id = CInt(m.Id), .sms_number = m.Number, .msg = m.Text,
                                                          .date = m.Time.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)}).ToArray()
    End Function

    <WebMethod(), SoapRpcMethod("", RequestNamespace:="http://sms.tsms.ir/", ResponseNamespace:="http://sms.tsms.ir/")>
    Public Function GetDeliverySms(username As String, password As String, recipientIds As Integer()) As Integer()
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return {-8}
        Return If(recipientIds, New Integer() {}).Select(Function(id)
                                                             Dim m = GatewayStore.Find(Provider, id)
                                                             If m Is Nothing OrElse m.User <> account.User Then Return -11
                                                             Return If(m.State = DeliveryState.Delivered, 1, If(m.State = DeliveryState.Failed, 2, 0))
                                                         End Function).ToArray()
    End Function

End Class
