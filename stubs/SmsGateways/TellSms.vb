' Stand-in for Tell SMS's send service (http://tellsms.ir/API/SendSMS.asmx) as the program's proxy
' ir.tellsms.SendSMS calls it: SOAP 1.1 document/literal, namespace http://tempuri.org/. Send_Sms5 answers the
' new message's id, or the reason it was refused (wrong user or password, no credit left).
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols

<WebService(Namespace:="http://tempuri.org/"), WebServiceBinding(Name:="SendSMSSoap", Namespace:="http://tempuri.org/")>
Public Class TellSms
    Inherits WebService

    Private Const Provider As String = "tellsms"

    ' DATE: the program sends at once (now).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/Send_Sms5", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function Send_Sms5(USERNAME As String, PASSWORD As String, [TO] As String, FROM As String, TEXT As String, API As Integer, API_CHANGE_ALLOW As Boolean, FLASH As Integer, [DATE] As Date, Internation As Boolean) As String
        Dim account = GatewayStore.Login(Provider, USERNAME, PASSWORD)
        If account Is Nothing Then Return "Error: wrong username or password"
        Dim m = GatewayStore.Send(Provider, account, FROM, [TO], TEXT)
        If m Is Nothing Then Return "Error: not enough credit"
        Return m.Id.ToString()
    End Function

End Class
