' Stand-in for Iran Payamak's send service (http://www.iran-payamak.com/post/send.asmx) as the program's proxy
' com.iran_payamak.www.Send calls it: SOAP 1.1 document/literal, namespace http://tempuri.org/.
' SendSms answers 1 (sent, recId holds the ids), 0 (wrong user or password) or 2 (no credit left); GetInboxCount
' the number of messages the account's lines have received (-1 for a wrong login); getMessages those messages
' of a line, newest first, index counting from 1; GetDelivery 0 (pending), 1 (delivered), 2 (not delivered) or
' -1 (unknown id).
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.com.iran_payamak.www

<WebService(Namespace:="http://tempuri.org/"), WebServiceBinding(Name:="SendSoap", Namespace:="http://tempuri.org/")>
Public Class IranPayamak
    Inherits WebService

    Private Const Provider As String = "iranpayamak"

    <WebMethod, SoapDocumentMethod("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SendSms(username As String, password As String, [to] As String(), from As String, text As String, isflash As Boolean, udh As String, ByRef recId As Long(), <XmlElement(DataType:="base64Binary")> ByRef status As Byte()) As Integer
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return 0
        recId = New Long([to].Length - 1) {}
        status = New Byte([to].Length - 1) {}
        For i As Integer = 0 To [to].Length - 1
            Dim m = GatewayStore.Send(Provider, account, from, [to](i), text)
            If m Is Nothing Then Return 2
            recId(i) = m.Id
        Next
        Return 1
    End Function

    ' isRead: the program asks for every message (False).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetInboxCount(username As String, password As String, isRead As Boolean) As Integer
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return -1
        Return KeptInbox.Messages(Provider).Count
    End Function

    ' location 1 is the inbox; from is our line ("" for every line).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/getMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function getMessages(username As String, password As String, location As Integer, from As String, index As Integer, count As Integer) As MessagesBL()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return Nothing
        If location <> 1 Then Return New MessagesBL() {}
        Return KeptInbox.Messages(Provider).Where(Function(m) String.IsNullOrEmpty(from) OrElse m.Line = from.Trim()) _
            .Skip(Math.Max(index - 1, 0)).Take(count) _
            .Select(Function(m) New MessagesBL With {.Sender = m.Number, .Body = m.Text, .SendDate = m.Time}).ToArray()
    End Function

    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetDelivery(recId As Long) As Integer
        Dim m = GatewayStore.Find(Provider, recId)
        If m Is Nothing Then Return -1
        Return If(m.State = DeliveryState.Delivered, 1, If(m.State = DeliveryState.Failed, 2, 0))
    End Function

End Class
