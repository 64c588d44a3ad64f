' Stand-in for the panelesms send web service (com.panelesms.www.Send in the program, the "Kasra" SenderType 5):
' document/literal SOAP in the namespace http://tempuri.org/, at /panelesms/post/send.asmx. The work is done by
' GatewayStore (provider "panelesms"). SendSms sends the text from "from" to each number of "to" and answers the
' service's code: 1 sent (recId holds the ids, status a 1 per number), 0 wrong user name or password, 2 no
' credit, 5 no recipient.
Imports System.Web.Services
Imports System.Xml.Serialization

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="SendSoap", [Namespace]:="http://tempuri.org/")>
Public Class Kasra
    Inherits WebService

    Private Const Provider As String = "panelesms"

    <WebMethod()>
    Public Function SendSms(username As String, password As String, [to] As String(), from As String, text As String, isflash As Boolean, udh As String,
                            ByRef recId As Long(), <XmlElement(DataType:="base64Binary")> ByRef status As Byte()) As Integer
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return 0
        If [to] Is Nothing OrElse [to].Length = 0 Then Return 5
        Dim ids As New List(Of Long)
        For Each number In [to]
            Dim m = GatewayStore.Send(Provider, account, from, number, text)
            If m Is Nothing Then Return 2
            ids.Add(m.Id)
        Next
        recId = ids.ToArray()
        status = ids.Select(Function(id) CByte(1)).ToArray()
        Return 1
    End Function

End Class
