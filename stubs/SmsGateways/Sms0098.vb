' Stand-in for the 0098 SMS SOAP web service (SenderType 23), http://webservice.0098sms.com/service.asmx, that the
' program's proxy com.sms98.webservice.Service calls: doc/literal, namespace http://tempuri.org/, with the one
' operation clsSMS.ReservationsTellSmsSorenaParsaSms98Radcom.vb uses. The work is done by GatewayStore (provider "0098"). SendSMS answers the service's
' codes: 2 sent, 10 wrong user or password, -17 empty text, -19 not enough credit.
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>
Public Class Sms0098
    Inherits WebService

    Private Const Provider As String = "0098"

    <WebMethod()>
    Public Function SendSMS(username As String, password As String, text As String, mobileno As String, pnlno As String) As String
        Dim account = GatewayStore.Login(Provider, username, password)
        If account Is Nothing Then Return "10"
        If String.IsNullOrEmpty(text) Then Return "-17"
        If GatewayStore.Send(Provider, account, pnlno, mobileno, text) Is Nothing Then Return "-19"
        Return "2"
    End Function

End Class
