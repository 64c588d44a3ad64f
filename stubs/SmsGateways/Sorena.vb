' Stand-in for Sorena's messaging service (http://messagingws.sornasms.com/SendSMS.asmx) as the program's proxy
' com.sornasms.messagingws.SendSMS calls it: SOAP 1.1 document/literal, namespace MessagingWS. PortalCode is the
' customer's line. SingleSMSEngine answers the new message's id, -1 (wrong user or password) or -2 (no credit
' left); GetSystemCredit the credit or -1.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols

<WebService(Namespace:="MessagingWS"), WebServiceBinding(Name:="SendSMSSoap", Namespace:="MessagingWS")>
Public Class Sorena
    Inherits WebService

    Private Const Provider As String = "sorena"

    <WebMethod, SoapDocumentMethod("MessagingWS/SingleSMSEngine", RequestNamespace:="MessagingWS", ResponseNamespace:="MessagingWS", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SingleSMSEngine(PortalCode As Integer, UserName As String, PassWord As String, Mobile As String, Message As String, FlashSMS As Boolean, ServerType As Integer) As Long
        Dim account = GatewayStore.Login(Provider, UserName, PassWord)
        If account Is Nothing Then Return -1
        Dim m = GatewayStore.Send(Provider, account, PortalCode.ToString(), Mobile, Message)
        If m Is Nothing Then Return -2
        Return m.Id
    End Function

    <WebMethod, SoapDocumentMethod("MessagingWS/GetSystemCredit", RequestNamespace:="MessagingWS", ResponseNamespace:="MessagingWS", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetSystemCredit(PortalCode As Integer, UserName As String, PassWord As String) As Long
        Dim account = GatewayStore.Login(Provider, UserName, PassWord)
        If account Is Nothing Then Return -1
        Return account.Credit
    End Function

End Class
