' Stand-in for Melli Payamak's services (http://api.payamak-panel.com/post/Send.asmx and post/Receive.asmx) as the
' program's proxies mellPayamak.Send (ASMX) and Melli_Payamak.ReceiveSoapClient (WCF, basicHttpBinding) call them:
' SOAP 1.1 document/literal, namespace http://tempuri.org/.
' Send: SendSimpleSMS2 and SendByBaseNumber2 answer the new message's id, "0" (wrong user or password), "2" (no
' credit left) or, for a pattern number below 1, "-4"; GetDelivery2 0 (pending), 1 (delivered), 2 (not delivered)
' or -1 (unknown id); GetCredit the credit, 0 for a wrong login.
' Receive: GetMessages the messages the account's lines have received, newest first, index counting from 0;
' Nothing for a wrong login.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports SMS_SERVICE.mellPayamak

Friend Module MelliPayamak
    Friend Const Provider As String = "mellipayamak"
End Module

<WebService(Namespace:="http://tempuri.org/"), WebServiceBinding(Name:="SendSoap", Namespace:="http://tempuri.org/")>
Public Class MelliPayamakSend
    Inherits WebService

    <WebMethod, SoapDocumentMethod("http://tempuri.org/SendSimpleSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SendSimpleSMS2(username As String, password As String, [to] As String, from As String, text As String, isflash As Boolean) As String
        Return Send(username, password, from, [to], text)
    End Function

    ' text holds the values of the pattern's variables, separated by ";".
    <WebMethod, SoapDocumentMethod("http://tempuri.org/SendByBaseNumber2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SendByBaseNumber2(username As String, password As String, text As String, [to] As String, bodyId As Integer) As String
        If bodyId < 1 AndAlso GatewayStore.Login(Provider, username, password) IsNot Nothing Then Return "-4"
        Return Send(username, password, "", [to], text)
    End Function

    Private Shared Function Send(username As String, password As String, line As String, number As String, text As String) As String
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return "0"
        Dim m = GatewayStore.Send(Provider, account, line, number, text)
        If m Is Nothing Then Return "2"
        Return m.Id.ToString()
    End Function

    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetDelivery2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetDelivery2(recId As String) As Integer
        Dim m = GatewayStore.Find(Provider, CLng(Val(recId)))
        If m Is Nothing Then Return -1
        Return If(m.State = DeliveryState.Delivered, 1, If(m.State = DeliveryState.Failed, 2, 0))
    End Function

    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetCredit(username As String, password As String) As Double
        Dim account = GatewayStore.Login(Provider, username, password)
        Return If(account Is Nothing, 0, account.Credit)
    End Function

End Class

<WebService(Namespace:="http://tempuri.org/"), WebServiceBinding(Name:="ReceiveSoap", Namespace:="http://tempuri.org/")>
Public Class MelliPayamakReceive
    Inherits WebService

    ' location 1 is the inbox; from is our line ("" for every line).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetMessages(username As String, password As String, location As Integer, from As String, index As Integer, count As Integer) As MessagesBL()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return Nothing
        If location <> 1 Then Return New MessagesBL() {}
        Return KeptInbox.Messages(Provider).Where(Function(m) String.IsNullOrEmpty(from) OrElse m.Line = from.Trim()) _
            .Skip(Math.Max(index, 0)).Take(count) _
            .Select(Function(m) New MessagesBL With {.MsgID = m.Id, .Body = m.Text, .SendDate = m.Time, .Sender = m.Number, .Receiver = m.Line, .FirstLocation = 1, .CurrentLocation = 1, .Parts = 1}).ToArray()
    End Function

End Class
