' Stand-in for the Rahyab account panel's Send web service (SenderType 25; the program's proxy ir.smsonline.Send,
' setting SMS_SERVICE_ir_smsonline_Send): SOAP 1.1 document/literal, namespace http://tempuri.org/, with the
' three operations the program calls. SendSms answers 1 (and an id per recipient in recId), 0 for a wrong user
' or password, 2 when the credit is spent; GetDelivery a message's state; getMessages pages through a line's
' inbox (location 1) by a 0-based index.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.ir.smsonline

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="SendSoap", [Namespace]:="http://tempuri.org/")>
Public Class RahyabAccount
    Inherits WebService

    Private Const Provider As String = "rahyabaccount"
    ' Every line's received messages, in arrival order; they stay in the box once read.
    Private Shared ReadOnly boxes As New Dictionary(Of String, List(Of GatewayMessage))

    <WebMethod>
    Public Function SendSms(username As String, password As String, <XmlArrayItem(IsNullable:=False)> [to] As String(), from As String, text As String, isflash As Boolean, udh As String,
                            <XmlArrayItem("long", IsNullable:=False)> ByRef recId As String(), ByRef status As SByte()) As Integer
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return 0
        Dim ids As New List(Of String)
        For Each number In [to]
            Dim m = GatewayStore.Send(Provider, account, from, number, text)
            If m Is Nothing Then Return 2
            ids.Add(m.Id.ToString())
        Next
        recId = ids.ToArray()
        Return 1
    End Function

    ' 1 at the operator, 2 delivered, 8 not delivered (expired); empty for an unknown id.
    <WebMethod>
    Public Function GetDelivery(recId As String) As String
        Dim m = GatewayStore.Find(Provider, CLng(Val(recId)))
        If m Is Nothing Then Return ""
        Return If(m.State = DeliveryState.Delivered, "2", If(m.State = DeliveryState.Failed, "8", "1"))
    End Function

    ' count messages of line "from" from position index on, or none.
    <WebMethod>
    Public Function getMessages(username As String, password As String, location As Integer, from As String, index As Integer, count As Integer) As <XmlArrayItem(IsNullable:=False)> MessagesBL()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Throw New SoapException("InvalidUserPass", SoapException.ClientFaultCode)
        If location <> 1 Then Return Nothing
        SyncLock boxes
            Dim box As List(Of GatewayMessage) = Nothing
            If Not boxes.TryGetValue(If(from, ""), box) Then
                box = New List(Of GatewayMessage)
                boxes.Add(If(from, ""), box)
            End If
            box.AddRange(GatewayStore.Receive(Provider, from))
            Dim page = box.Skip(index).Take(count).Select(Function(m) New MessagesBL With {.MsgID = m.Id, .Sender = m.Number, .Receiver = m.Line, .Body = m.Text, .SendDate = m.Time}).ToArray()
            Return If(page.Length = 0, Nothing, page)
        End SyncLock
    End Function

End Class
