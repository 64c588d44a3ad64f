' Stand-in for Negin's web service (http://webservice.negins.com/Service.asmx) as the program's proxy
' com.negins.webservice.Service calls it: SOAP 1.1 document/literal, namespace www.Negins.com. Code is the
' customer's line. SingleSMS answers the new message's id, -2 (wrong user or password) or -4 (no credit left);
' GetSystemCredit the credit or -2; GetInbox the number of new messages of the line (-2 for a wrong login) and
' hands them over in RecordIndexes, Mobiles and Messages.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols

<WebService(Namespace:="www.Negins.com"), WebServiceBinding(Name:="ServiceSoap", Namespace:="www.Negins.com")>
Public Class Negin
    Inherits WebService

    Private Const Provider As String = "negin"

    <WebMethod, SoapDocumentMethod("www.Negins.com/SingleSMS", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SingleSMS(Code As Integer, Username As String, Password As String, Mobile As String, Message As String, Encoding As Integer, FlashSMS As Integer) As Long
        Dim account = GatewayStore.Login(Provider, Username, Password)
        If account Is Nothing Then Return -2
        Dim m = GatewayStore.Send(Provider, account, Code.ToString(), Mobile, Message)
        If m Is Nothing Then Return -4
        Return m.Id
    End Function

    <WebMethod, SoapDocumentMethod("www.Negins.com/GetSystemCredit", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetSystemCredit(Code As Integer, Username As String, Password As String) As Long
        Dim account = GatewayStore.Login(Provider, Username, Password)
        If account Is Nothing Then Return -2
        Return account.Credit
    End Function

    ' RequestRecords 0 and StartIndex 0, as the program asks: every new message.
    <WebMethod, SoapDocumentMethod("www.Negins.com/GetInbox", RequestNamespace:="www.Negins.com", ResponseNamespace:="www.Negins.com", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetInbox(Code As Integer, Username As String, Password As String, ByRef RecordIndexes As Long(), ByRef Mobiles As String(), ByRef Messages As String(), RequestRecords As Integer, StartIndex As Long) As Integer
        RecordIndexes = Nothing : Mobiles = Nothing : Messages = Nothing
        If GatewayStore.Login(Provider, Username, Password) Is Nothing Then Return -2
        Dim inbox = GatewayStore.Receive(Provider, Code.ToString())
        RecordIndexes = inbox.Select(Function(m) m.Id).ToArray()
        Mobiles = inbox.Select(Function(m) m.Number).ToArray()
        Messages = inbox.Select(Function(m) m.Text).ToArray()
        Return inbox.Count
    End Function

End Class
