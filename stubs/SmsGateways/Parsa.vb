' Stand-in for the parsasms v2 web service (com.parsasms.v2 in the program, SenderType 3): document/literal SOAP
' in the namespace http://tempuri.org/, at /parsasms/webservice/v2.asmx. The work is done by GatewayStore
' (provider "parsasms"). SendSMS gives one value per recipient: the message id (above 1000), or the service's
' code: 1 wrong user name or password, 2 empty arrays, 9 no credit. GetMessageStatus gives per id 0 waiting,
' 1 delivered, 2 not delivered, -1 unknown id (or a wrong login). GetReceiveMessages hands the line's inbound
' messages out once each, and Nothing for a wrong login.
Imports System.Web.Services
Imports SMS_SERVICE.com.parsasms

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="v2Soap", [Namespace]:="http://tempuri.org/")>
Public Class Parsa
    Inherits WebService

    Private Const Provider As String = "parsasms"

    <WebMethod()>
    Public Function SendSMS(username As String, password As String, senderNumbers As String(), recipientNumbers As String(), messageBodies As String(),
                            sendDate As String(), messageClasses As Integer(), checkingMessageIds As Long()) As Long()
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return {1}
        If recipientNumbers Is Nothing OrElse recipientNumbers.Length = 0 OrElse messageBodies Is Nothing OrElse messageBodies.Length = 0 OrElse
           senderNumbers Is Nothing OrElse senderNumbers.Length = 0 Then Return {2}
        Dim results As New List(Of Long)
        For i = 0 To recipientNumbers.Length - 1
            Dim m = GatewayStore.Send(Provider, account, senderNumbers(Math.Min(i, senderNumbers.Length - 1)), recipientNumbers(i),
                                      messageBodies(Math.Min(i, messageBodies.Length - 1)))
            results.Add(If(m Is Nothing, 9, m.Id))
        Next
        Return results.ToArray()
    End Function

    <WebMethod()>
    Public Function GetMessageStatus(username As String, password As String, MessageIDs As Long()) As Integer()
        Dim account = GatewayStore.Login(Provider, username, password)
        Return If(MessageIDs, New Long() {}).Select(
            Function(id)
                Dim m = GatewayStore.Find(Provider, id)
                If account Is Nothing OrElse m Is Nothing OrElse m.User <> account.User Then Return -1
                Return CInt(m.State)
            End Function).ToArray()
    End Function

    <WebMethod()>
    Public Function GetReceiveMessages(username As String, password As String, destNumber As String, isRead As Integer) As Messages()
        If GatewayStore.Login(Provider, username, password) Is Nothing Then Return Nothing
        Return GatewayStore.Receive(Provider, destNumber).Select(
            Function(m) New Messages With {.MessageID = m.Id, .RecipientNumber = m.Line, .SenderNumber = m.Number, .Body = m.Text,
                                           .ReceiveDate = m.Time.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)}).ToArray()
    End Function

End Class
