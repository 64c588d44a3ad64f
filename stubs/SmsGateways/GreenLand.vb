' Stand-in for the Green Land SOAP web services (SenderType 15), http://87.107.121.52/post/send.asmx and
' http://87.107.121.52/post/IncomingMessages.asmx, that the program's proxies GreenLand.Send and
' GreenLandIncoming.IncomingMessages call: doc/literal, namespace http://tempuri.org/, with the two operations
' clsSMS.KavenegarTobaMehrAfzarGreenLandMelli.vb and clsSMS.GreenLandMagfaTobaAndResultCodes.vb use. The work is done by GatewayStore (provider "greenland"). A send answers the
' service's code (1 sent, 0 wrong user or password, 2 no credit left) with one id and one status byte (1 accepted)
' per recipient; the new messages of a line come once each, and a wrong login is a SOAP fault.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_SERVICE.GreenLandIncoming

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="SendSoap", [Namespace]:="http://tempuri.org/")>
Public Class GreenLandSend
    Inherits WebService

    Friend Const Provider As String = "greenland"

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
        Return 1
    End Function

End Class

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="IncomingMessagesSoap", [Namespace]:="http://tempuri.org/")>
Public Class GreenLandIncomingMessages
    Inherits WebService

    <WebMethod()>
    Public Function GetNewMessagesList(username As String, password As String, number As String) As Message()
        If GatewayStore.Login(GreenLandSend.Provider, username, password) Is Nothing Then Throw New SoapException("Invalid username or password", SoapException.ClientFaultCode)
        Dim inbox = GatewayStore.Receive(GreenLandSend.Provider, number)
        If inbox.Count = 0 Then Return Nothing
        Return inbox.Select(Function(m) New Message With {.ID = m.Id, .Sender = m.Number, .Receiver = m.Line, .Body = m.Text, .SendDate = m.Time}).ToArray()
    End Function

End Class
