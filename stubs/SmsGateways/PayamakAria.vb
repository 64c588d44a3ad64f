' Stand-in for the Payamak Aria SOAP web service (SenderType 13), the payamak panel's post/Send.asmx, that the
' program's WCF clients ELVEBEX.SendSoapClient and Payamak_aria.SendSoapClient call (basicHttpBinding, endpoints in
' the .config): doc/literal, namespace http://tempuri.org/, with the three operations clsSMS.PayamakAriaAfeParaPayamak.vb, clsSMS.MelliAriaParaPayamakReceive.vb and
' clsSMS.MelliAriaParaDeliveryKasraMagfaAsanak.vb use. Payamak Aria is a payamak panel like Melli Payamak, so the work is done by GatewayStore under
' the Melli Payamak provider, with the same listed inbox (KeptInbox): the Melli delivery and credit calls case 13
' makes see these messages and accounts. SendSms answers the message id (one per recipient in recId, status 1 each)
' or the panel's code (0 wrong user or password, 2 no credit left); GetDelivery2 answers 0 pending, 1 delivered,
' 2 not delivered, -1 unknown id. getMessages (location 1, the inbox) lists the messages the line "from" (every
' line when empty) has received, newest first, from index on; Nothing for a wrong login.
Imports System.Web.Services
Imports System.Xml.Serialization
Imports SMS_SERVICE.mellPayamak

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="SendSoap", [Namespace]:="http://tempuri.org/")>
Public Class PayamakAria
    Inherits WebService

    Private Const Provider As String = MelliPayamak.Provider

    <WebMethod()>
    Public Function SendSms(username As String, password As String, [to] As String(), from As String, text As String, isflash As Boolean, udh As String,
                            ByRef recId As Long(), <XmlElement(DataType:="base64Binary")> ByRef status As Byte()) As Integer
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return 0
        Dim ids As New List(Of Long)
        For Each number In If([to], New String() {})
            Dim m = GatewayStore.Send(Provider, account, from, number, text)
            If m Is Nothing Then Return 2
            ids.Add(m.Id)
        Next
        recId = ids.ToArray()
        status = ids.Select(Function(id) CByte(1)).ToArray()
        Return If(ids.Count = 0, 1, CInt(ids(0)))
    End Function

    <WebMethod()>
    Public Function GetDelivery2(recId As String) As Integer
        Dim m = GatewayStore.Find(Provider, CLng(Val(recId)))
        If m Is Nothing Then Return -1
        Return If(m.State = DeliveryState.Delivered, 1, If(m.State = DeliveryState.Failed, 2, 0))
    End Function

    <WebMethod()>
    Public Function getMessages(username As String, password As String, location As Integer, from As String, index As Integer, count As Integer) As MessagesBL()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return Nothing
        If location <> 1 Then Return New MessagesBL() {}
        Return KeptInbox.Messages(Provider).Where(Function(m) String.IsNullOrEmpty(from) OrElse m.Line = from.Trim()).Skip(Math.Max(index, 0)).Take(count) _
            .Select(Function(m) New MessagesBL With {.MsgID = m.Id, .Body = m.Text, .SendDate = m.Time, .Sender = m.Number, .Receiver = m.Line,
                                                     .FirstLocation = 1, .CurrentLocation = 1, .Parts = 1}).ToArray()
    End Function

End Class
